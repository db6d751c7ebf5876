<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ReajTabSalVisualiza
    Inherits VBLibrary.VB6Form

    'Required by the Visual Basic Form Designer
    Private components As System.ComponentModel.IContainer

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

    'NOTE: The following procedure is required by the Visual Basic Form Designer
    'It can be modified using the Visual Basic Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReajTabSalVisualiza))
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.chkOrdCargo = New VBLibrary.VB6CheckBox
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txDescr = New VBLibrary.VB6TextBox
        Me.txCdIdent = New VBLibrary.VB6TextBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.grDiss = New VBLibrary.VB6MSFlexGrid
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.grDiss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkOrdCargo)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(675, 92)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(129, 41)
        Me.Frame3.TabIndex = 11
        Me.Frame3.TabStop = False
        '
        'chkOrdCargo
        '
        Me.chkOrdCargo.BackColor = System.Drawing.SystemColors.Control
        Me.chkOrdCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrdCargo.Location = New System.Drawing.Point(8, 20)
        Me.chkOrdCargo.Name = "chkOrdCargo"
        Me.chkOrdCargo.Size = New System.Drawing.Size(116, 17)
        Me.chkOrdCargo.TabIndex = 12
        Me.chkOrdCargo.Text = "Ordena por Cargo"
        Me.chkOrdCargo.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opOrdem_000)
        Me.Frame2.Controls.Add(Me.opOrdem_001)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(510, 92)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(159, 41)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordem"
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Checked = True
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(8, 20)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(69, 16)
        Me.opOrdem_000.TabIndex = 10
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(80, 20)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(76, 16)
        Me.opOrdem_001.TabIndex = 9
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Matrícula"
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDescr)
        Me.Frame1.Controls.Add(Me.txCdIdent)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 92)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(501, 41)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Identificação do Reajuste"
        '
        'txDescr
        '
        Me.txDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescr.Location = New System.Drawing.Point(92, 16)
        Me.txDescr.MaxLength = 50
        Me.txDescr.Name = "txDescr"
        Me.txDescr.Size = New System.Drawing.Size(403, 20)
        Me.txDescr.TabIndex = 7
        '
        'txCdIdent
        '
        Me.txCdIdent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCdIdent.Location = New System.Drawing.Point(8, 16)
        Me.txCdIdent.MaxLength = 10
        Me.txCdIdent.Name = "txCdIdent"
        Me.txCdIdent.Size = New System.Drawing.Size(81, 20)
        Me.txCdIdent.TabIndex = 6
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(811, 39)
        Me.CRTBAR1.TabIndex = 3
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
        Me.Picture1.Size = New System.Drawing.Size(811, 49)
        Me.Picture1.TabIndex = 0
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
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Visualização de Reajuste"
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
        Me.Label4.Size = New System.Drawing.Size(177, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Exibe o LOG do cálculo do reajuste."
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
        Me.grDiss.GridLineWidth = CShort(0)
        Me.grDiss.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grDiss.Location = New System.Drawing.Point(4, 140)
        Me.grDiss.Name = "grDiss"
        Me.grDiss.Redraw = False
        Me.grDiss.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grDiss.Size = New System.Drawing.Size(801, 281)
        Me.grDiss.TabIndex = 4
        '
        'f76ReajTabSalVisualiza
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(811, 426)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.grDiss)
        Me.HelpContextID = 30203210
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(85, 88)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ReajTabSalVisualiza"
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
        CType(Me.grDiss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents chkOrdCargo As VBLibrary.VB6CheckBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
    Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txDescr As VBLibrary.VB6TextBox
    Public WithEvents txCdIdent As VBLibrary.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents grDiss As VBLibrary.VB6MSFlexGrid
End Class
