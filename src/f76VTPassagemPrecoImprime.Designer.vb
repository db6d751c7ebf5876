<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76VTPassagemPrecoImprime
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

    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76VTPassagemPrecoImprime))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.Frame1, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        CType(Me.Picture1, System.Windows.Forms.Control).Controls.Add(Me.lblTitulo)
        CType(Me.Picture1, System.Windows.Forms.Control).Controls.Add(Me.Label12)
        CType(Me.Picture1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me.Picture1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        CType(Me.Picture1, System.Windows.Forms.Control).Size = New System.Drawing.Size(258, 45)
        CType(Me.Picture1, System.Windows.Forms.Control).TabIndex = 3
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        CType(Me.lblTitulo, System.Windows.Forms.Control).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.lblTitulo, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me.lblTitulo, System.Windows.Forms.Control).Location = New System.Drawing.Point(12, 4)
        Me.lblTitulo.Name = "lblTitulo"
        CType(Me.lblTitulo, System.Windows.Forms.Control).Size = New System.Drawing.Size(64, 13)
        CType(Me.lblTitulo, System.Windows.Forms.Control).TabIndex = 4
        CType(Me.lblTitulo, System.Windows.Forms.Label).Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        CType(Me.Label12, System.Windows.Forms.Control).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.Label12, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me.Label12, System.Windows.Forms.Control).Location = New System.Drawing.Point(16, 24)
        Me.Label12.Name = "Label12"
        CType(Me.Label12, System.Windows.Forms.Control).Size = New System.Drawing.Size(173, 13)
        CType(Me.Label12, System.Windows.Forms.Control).TabIndex = 5
        CType(Me.Label12, System.Windows.Forms.Label).Text = "Emissão dos preços de passagens."
        '
        'Frame1
        '
        CType(Me.Frame1, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(Me.Frame1, System.Windows.Forms.Control).Controls.Add(Me.optOpc_001)
        CType(Me.Frame1, System.Windows.Forms.Control).Controls.Add(Me.optOpc_000)
        CType(Me.Frame1, System.Windows.Forms.Control).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.Frame1, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me.Frame1, System.Windows.Forms.Control).Location = New System.Drawing.Point(32, 92)
        Me.Frame1.Name = "Frame1"
        CType(Me.Frame1, System.Windows.Forms.Control).Size = New System.Drawing.Size(193, 69)
        CType(Me.Frame1, System.Windows.Forms.Control).TabIndex = 0
        CType(Me.Frame1, System.Windows.Forms.GroupBox).TabStop = False
        CType(Me.Frame1, System.Windows.Forms.GroupBox).Text = "Opções"
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        CType(Me.optOpc_001, System.Windows.Forms.Control).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optOpc_001, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me.optOpc_001, System.Windows.Forms.Control).Location = New System.Drawing.Point(16, 44)
        Me.optOpc_001.Name = "optOpc_001"
        CType(Me.optOpc_001, System.Windows.Forms.Control).Size = New System.Drawing.Size(113, 17)
        CType(Me.optOpc_001, System.Windows.Forms.Control).TabIndex = 2
        CType(Me.optOpc_001, System.Windows.Forms.RadioButton).TabStop = True
        CType(Me.optOpc_001, System.Windows.Forms.ButtonBase).Text = "&Seleção Corrente"
        CType(Me.optOpc_001, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        CType(Me.optOpc_000, System.Windows.Forms.RadioButton).Checked = True
        CType(Me.optOpc_000, System.Windows.Forms.Control).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.optOpc_000, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(Me.optOpc_000, System.Windows.Forms.Control).Location = New System.Drawing.Point(16, 20)
        Me.optOpc_000.Name = "optOpc_000"
        CType(Me.optOpc_000, System.Windows.Forms.Control).Size = New System.Drawing.Size(145, 17)
        CType(Me.optOpc_000, System.Windows.Forms.Control).TabIndex = 1
        CType(Me.optOpc_000, System.Windows.Forms.RadioButton).TabStop = True
        CType(Me.optOpc_000, System.Windows.Forms.ButtonBase).Text = "&Todos"
        CType(Me.optOpc_000, System.Windows.Forms.ButtonBase).UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).BackColor = System.Drawing.SystemColors.Control
        CType(Me.CRTBAR1, System.Windows.Forms.Control).Dock = System.Windows.Forms.DockStyle.Top
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.CRTBAR1, System.Windows.Forms.Control).Location = New System.Drawing.Point(0, 45)
        CType(Me.CRTBAR1, VBLibrary.VB6UserControl).Name = "CRTBAR1"
        CType(Me.CRTBAR1, System.Windows.Forms.Control).Size = New System.Drawing.Size(258, 39)
        CType(Me.CRTBAR1, System.Windows.Forms.Control).TabIndex = 6
        '
        'f76VTPassagemPrecoImprime
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        CType(Me, System.Windows.Forms.Form).AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(258, 173)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(152, 142)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76VTPassagemPrecoImprime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Preços de Passagens"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.Picture1, System.Windows.Forms.Control).PerformLayout()
        CType(Me.Frame1, System.Windows.Forms.Control).ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
