<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76FaixasSalariais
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76FaixasSalariais))
        Me.frSindicato = New VBLibrary.VB6Frame()
        Me.cmdPList = New VBLibrary.VB6CommandButton()
        Me.txCodSind = New VBLibrary.VB6TextBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.lblSindicato = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.grGrade = New VBLibrary.VB6MSFlexGrid()
        Me.cbGrupos = New VBLibrary.VB6ComboBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.PL1 = New CRPLst80.PL()
        Me.pnlParam4 = New VBLibrary.VB6Label()
        Me.frSindicato.SuspendLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frSindicato
        '
        Me.frSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.frSindicato.Controls.Add(Me.cmdPList)
        Me.frSindicato.Controls.Add(Me.txCodSind)
        Me.frSindicato.Controls.Add(Me.Label2)
        Me.frSindicato.Controls.Add(Me.lblSindicato)
        Me.frSindicato.Controls.Add(Me.Label1)
        Me.frSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSindicato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSindicato.Location = New System.Drawing.Point(8, 116)
        Me.frSindicato.Name = "frSindicato"
        Me.frSindicato.Size = New System.Drawing.Size(613, 45)
        Me.frSindicato.TabIndex = 7
        Me.frSindicato.TabStop = False
        Me.frSindicato.Text = "Sindicato"
        '
        'cmdPList
        '
        Me.cmdPList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList.DisabledPicture = CType(resources.GetObject("cmdPList.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList.Location = New System.Drawing.Point(100, 15)
        Me.cmdPList.Name = "cmdPList"
        Me.cmdPList.Picture = CType(resources.GetObject("cmdPList.Picture"), System.Drawing.Image)
        Me.cmdPList.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList.TabIndex = 9
        Me.cmdPList.Text = "..."
        Me.cmdPList.UseVisualStyleBackColor = False
        '
        'txCodSind
        '
        Me.txCodSind.Enabled = False
        Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSind.Location = New System.Drawing.Point(52, 16)
        Me.txCodSind.Name = "txCodSind"
        Me.txCodSind.Size = New System.Drawing.Size(45, 20)
        Me.txCodSind.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(404, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 29)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "(Só informado quando as tabelas salariais são vinculadas a sindicatos.)"
        '
        'lblSindicato
        '
        Me.lblSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSindicato.ForeColor = System.Drawing.Color.Blue
        Me.lblSindicato.Location = New System.Drawing.Point(128, 20)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(265, 13)
        Me.lblSindicato.TabIndex = 11
        Me.lblSindicato.Text = "Sindicato"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Código"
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
        Me.grGrade.Location = New System.Drawing.Point(8, 168)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrade.Size = New System.Drawing.Size(613, 313)
        Me.grGrade.TabIndex = 5
        '
        'cbGrupos
        '
        Me.cbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGrupos.Location = New System.Drawing.Point(8, 92)
        Me.cbGrupos.Name = "cbGrupos"
        Me.cbGrupos.Size = New System.Drawing.Size(401, 21)
        Me.cbGrupos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbGrupos.TabIndex = 3
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSingle
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(628, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(219, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Faixas Salariais por Classe de Cargos"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(431, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Reúne os Cargos de cada Classe e seus níveis salariais tomados da Tabela Salarial " &
    "ativa."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(628, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(411, 91)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 8
        '
        'pnlParam4
        '
        Me.pnlParam4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlParam4.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSingle
        Me.pnlParam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlParam4.ForeColor = System.Drawing.Color.Blue
        Me.pnlParam4.Location = New System.Drawing.Point(420, 92)
        Me.pnlParam4.Name = "pnlParam4"
        Me.pnlParam4.Size = New System.Drawing.Size(201, 20)
        Me.pnlParam4.TabIndex = 6
        '
        'f76FaixasSalariais
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(628, 491)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frSindicato)
        Me.Controls.Add(Me.grGrade)
        Me.Controls.Add(Me.cbGrupos)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.pnlParam4)
        Me.HelpContextID = 30201000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(-4, 0)
        Me.MDIChild = True
        Me.Name = "f76FaixasSalariais"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Salários"
        Me.frSindicato.ResumeLayout(False)
        Me.frSindicato.PerformLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents frSindicato As VBLibrary.VB6Frame
    Public WithEvents cmdPList As VBLibrary.VB6CommandButton
    Public WithEvents txCodSind As VBLibrary.VB6TextBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents lblSindicato As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
    Public WithEvents cbGrupos As VBLibrary.VB6ComboBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents pnlParam4 As VBLibrary.VB6Label
End Class
