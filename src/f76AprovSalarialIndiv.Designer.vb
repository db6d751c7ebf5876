<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76AprovSalarialIndiv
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76AprovSalarialIndiv))
        Me.cmdAprova = New VBLibrary.VB6CommandButton()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.cmdEfetiva = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAprova
        '
        Me.cmdAprova.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAprova.Enabled = False
        Me.cmdAprova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAprova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAprova.Location = New System.Drawing.Point(860, 522)
        Me.cmdAprova.Name = "cmdAprova"
        Me.cmdAprova.Size = New System.Drawing.Size(73, 21)
        Me.cmdAprova.TabIndex = 6
        Me.cmdAprova.Text = "Aprova"
        Me.cmdAprova.UseVisualStyleBackColor = False
        Me.cmdAprova.Visible = False
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = CType(1, VBLibrary.MSFlexGridLib.AllowUserResizeSettings)
        Me.grCot.Appearance = CType(0, VBLibrary.MSFlexGridLib.AppearanceSettings)
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = CType(0, VBLibrary.MSFlexGridLib.BorderStyleSettings)
        Me.grCot.FocusRect = CType(0, VBLibrary.MSFlexGridLib.FocusRectSettings)
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.grCot.GridLinesFixed = CType(0, VBLibrary.MSFlexGridLib.GridLineSettings)
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = CType(0, VBLibrary.MSFlexGridLib.HighLightSettings)
        Me.grCot.Location = New System.Drawing.Point(8, 88)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.Size = New System.Drawing.Size(1005, 427)
        Me.grCot.TabIndex = 5
        '
        'cmdEfetiva
        '
        Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEfetiva.Location = New System.Drawing.Point(940, 522)
        Me.cmdEfetiva.Name = "cmdEfetiva"
        Me.cmdEfetiva.Size = New System.Drawing.Size(73, 21)
        Me.cmdEfetiva.TabIndex = 4
        Me.cmdEfetiva.Text = "Efetiva"
        Me.cmdEfetiva.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = CType(1, VBLibrary.VBRUN.AlignConstants)
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1018, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1018, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Aprovações (Manutenção Individual)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Manutenção de Cargos e Salários."
        '
        'f76AprovSalarialIndiv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = CType(1, VBLibrary.VBRUN.FormBorderStyleConstants)
        Me.ClientSize = New System.Drawing.Size(1018, 549)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdAprova)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.cmdEfetiva)
        Me.HelpContextID = 30202000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76AprovSalarialIndiv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Salários"
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdAprova As VBLibrary.VB6CommandButton
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents cmdEfetiva As VBLibrary.VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
End Class
