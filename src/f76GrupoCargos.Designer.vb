<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76GrupoCargos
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76GrupoCargos))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.cbClasses = New VBLibrary.VB6ComboBox
        Me.PL1 = New CRPLst80.PL
        Me.cmdPlist = New VBLibrary.VB6CommandButton
        Me.lblCargoDenom = New VBLibrary.VB6Label
        Me.lblCargo = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.grGrade = New VBLibrary.VB6MSFlexGrid
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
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
        Me.CRTBAR1.Size = New System.Drawing.Size(508, 39)
        Me.CRTBAR1.TabIndex = 12
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.cbClasses)
        Me.frEdicao.Controls.Add(Me.PL1)
        Me.frEdicao.Controls.Add(Me.cmdPlist)
        Me.frEdicao.Controls.Add(Me.lblCargoDenom)
        Me.frEdicao.Controls.Add(Me.lblCargo)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 376)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(493, 77)
        Me.frEdicao.TabIndex = 5
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'cbClasses
        '
        Me.cbClasses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClasses.Location = New System.Drawing.Point(56, 16)
        Me.cbClasses.Name = "cbClasses"
        Me.cbClasses.Size = New System.Drawing.Size(173, 21)
        Me.cbClasses.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbClasses.TabIndex = 11
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(460, 16)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 12
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(140, 47)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist.TabIndex = 9
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'lblCargoDenom
        '
        Me.lblCargoDenom.AutoSize = True
        Me.lblCargoDenom.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargoDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargoDenom.ForeColor = System.Drawing.Color.Blue
        Me.lblCargoDenom.Location = New System.Drawing.Point(168, 52)
        Me.lblCargoDenom.Name = "lblCargoDenom"
        Me.lblCargoDenom.Size = New System.Drawing.Size(35, 13)
        Me.lblCargoDenom.TabIndex = 10
        Me.lblCargoDenom.Text = "Cargo"
        '
        'lblCargo
        '
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCargo.Location = New System.Drawing.Point(56, 48)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(81, 19)
        Me.lblCargo.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(17, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Cargo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Classe"
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(508, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Cargos do Grupo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(263, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Cargos associados às Classes do Grupo de Atividades"
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 86)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 86)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(213, 22)
        Me.stBar_Control.TabIndex = 3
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
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código do Grupo de Cargos"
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
        Me.stBar_Panel2.ToolTipText = "Denominação do Grupo"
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
        Me.grGrade.GridLineWidth = CType(0, Short)
        Me.grGrade.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrade.Location = New System.Drawing.Point(8, 112)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrade.Size = New System.Drawing.Size(493, 261)
        Me.grGrade.TabIndex = 4
        '
        'f76GrupoCargos
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(508, 459)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grGrade)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 30101200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76GrupoCargos"
        Me.Text = "Grupo de Atividades"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents cbClasses As VBLibrary.VB6ComboBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
    Public WithEvents lblCargoDenom As VBLibrary.VB6Label
    Public WithEvents lblCargo As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
End Class
