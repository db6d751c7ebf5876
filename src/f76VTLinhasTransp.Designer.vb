Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76VTLinhasTransp
    Inherits VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76VTLinhasTransp))
        Me.chkSomenteAtivos = New VBLibrary.VB6CheckBox()
        Me.txFiltraCodPerfil = New VBLibrary.VB6TextBox()
        Me.cmdDefPrecos = New VBLibrary.VB6CommandButton()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.cmdEstoque = New VBLibrary.VB6CommandButton()
        Me.cmdPrecos = New VBLibrary.VB6CommandButton()
        Me.grCotAux = New VBLibrary.VB6MSFlexGrid()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.lblAviso = New System.Windows.Forms.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.grCotAux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSomenteAtivos
        '
        Me.chkSomenteAtivos.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomenteAtivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomenteAtivos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomenteAtivos.Location = New System.Drawing.Point(805, 92)
        Me.chkSomenteAtivos.Name = "chkSomenteAtivos"
        Me.chkSomenteAtivos.Size = New System.Drawing.Size(139, 17)
        Me.chkSomenteAtivos.TabIndex = 10
        Me.chkSomenteAtivos.Text = "&Exibe somente ativos"
        Me.chkSomenteAtivos.UseVisualStyleBackColor = False
        '
        'txFiltraCodPerfil
        '
        Me.txFiltraCodPerfil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFiltraCodPerfil.Location = New System.Drawing.Point(102, 88)
        Me.txFiltraCodPerfil.Name = "txFiltraCodPerfil"
        Me.txFiltraCodPerfil.Size = New System.Drawing.Size(104, 20)
        Me.txFiltraCodPerfil.TabIndex = 9
        '
        'cmdDefPrecos
        '
        Me.cmdDefPrecos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefPrecos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDefPrecos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefPrecos.HelpContextID = 503200
        Me.cmdDefPrecos.Location = New System.Drawing.Point(12, 484)
        Me.cmdDefPrecos.Name = "cmdDefPrecos"
        Me.cmdDefPrecos.Size = New System.Drawing.Size(213, 23)
        Me.cmdDefPrecos.TabIndex = 8
        Me.cmdDefPrecos.Text = "Rotina de Definição dos Preços Ativos"
        Me.ToolTip1.SetToolTip(Me.cmdDefPrecos, "Rotina cuja necessidade de execução é apontada via mensagem na carga das linhas de" & _
        " vale transporte, sendo necessária apenas uma vez, os processos diários continua" & _
        "rão a atualização automaticamente.")
        Me.cmdDefPrecos.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(950, 49)
        Me.Picture1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Linhas de Vale Transporte"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Cadastro de  linhas de vale transporte."
        '
        'cmdEstoque
        '
        Me.cmdEstoque.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEstoque.Enabled = False
        Me.cmdEstoque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEstoque.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEstoque.HelpContextID = 503200
        Me.cmdEstoque.Location = New System.Drawing.Point(868, 484)
        Me.cmdEstoque.Name = "cmdEstoque"
        Me.cmdEstoque.Size = New System.Drawing.Size(73, 23)
        Me.cmdEstoque.TabIndex = 1
        Me.cmdEstoque.Text = "Es&toque"
        Me.cmdEstoque.UseVisualStyleBackColor = False
        '
        'cmdPrecos
        '
        Me.cmdPrecos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrecos.Enabled = False
        Me.cmdPrecos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrecos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrecos.HelpContextID = 503200
        Me.cmdPrecos.Location = New System.Drawing.Point(788, 484)
        Me.cmdPrecos.Name = "cmdPrecos"
        Me.cmdPrecos.Size = New System.Drawing.Size(73, 23)
        Me.cmdPrecos.TabIndex = 0
        Me.cmdPrecos.Text = "P&reços"
        Me.cmdPrecos.UseVisualStyleBackColor = False
        '
        'grCotAux
        '
        Me.grCotAux.AllowBigSelection = False
        Me.grCotAux.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCotAux.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCotAux.BackColor = System.Drawing.Color.White
        Me.grCotAux.BackColorBkg = System.Drawing.Color.Empty
        Me.grCotAux.BackColorFixed = System.Drawing.Color.Empty
        Me.grCotAux.BackColorSel = System.Drawing.Color.Empty
        Me.grCotAux.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCotAux.FixedCols = 0
        Me.grCotAux.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCotAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCotAux.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCotAux.ForeColorSel = System.Drawing.Color.Empty
        Me.grCotAux.FormatString = Nothing
        Me.grCotAux.GridColor = System.Drawing.Color.Empty
        Me.grCotAux.GridColorFixed = System.Drawing.Color.Empty
        Me.grCotAux.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCotAux.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCotAux.GridLineWidth = 0
        Me.grCotAux.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCotAux.Location = New System.Drawing.Point(8, 112)
        Me.grCotAux.Name = "grCotAux"
        Me.grCotAux.Redraw = False
        Me.grCotAux.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCotAux.Size = New System.Drawing.Size(933, 361)
        Me.grCotAux.TabIndex = 3
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = 0
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 112)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(933, 361)
        Me.grCot.TabIndex = 2
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(950, 39)
        Me.CRTBAR1.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(5, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Busca por Código:"
        '
        'lblAviso
        '
        Me.lblAviso.AutoSize = True
        Me.lblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(289, 92)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(51, 13)
        Me.lblAviso.TabIndex = 12
        Me.lblAviso.Text = "lblAviso"
        '
        'f76VTLinhasTransp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(950, 517)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkSomenteAtivos)
        Me.Controls.Add(Me.txFiltraCodPerfil)
        Me.Controls.Add(Me.cmdDefPrecos)
        Me.Controls.Add(Me.cmdEstoque)
        Me.Controls.Add(Me.cmdPrecos)
        Me.Controls.Add(Me.grCotAux)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.Label6)
        Me.HelpContextID = 30301000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(12, 69)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76VTLinhasTransp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Vale Transporte"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.grCotAux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkSomenteAtivos As VB6CheckBox
    Public WithEvents txFiltraCodPerfil As VB6TextBox
    Public WithEvents cmdDefPrecos As VB6CommandButton
    Public WithEvents Picture1 As VB6PictureBox
    Public WithEvents Label4 As VB6Label
    Public WithEvents Label3 As VB6Label
    Public WithEvents cmdEstoque As VB6CommandButton
    Public WithEvents cmdPrecos As VB6CommandButton
    Public WithEvents grCotAux As VB6MSFlexGrid
    Public WithEvents grCot As VB6MSFlexGrid
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label6 As VB6Label
    Friend WithEvents lblAviso As System.Windows.Forms.Label
End Class
