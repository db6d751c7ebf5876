<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76Arredondamento
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
        InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optArredon = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optArredon_006, optArredon_005, optArredon_004, optArredon_003, optArredon_002, optArredon_001, optArredon_000})
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Public optArredon As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76Arredondamento))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.optArredon_006 = New VBLibrary.VB6OptionButton()
        Me.txVlrIntervalo = New VBLibrary.VB6TextBox()
        Me.optArredon_005 = New VBLibrary.VB6OptionButton()
        Me.optArredon_004 = New VBLibrary.VB6OptionButton()
        Me.optArredon_003 = New VBLibrary.VB6OptionButton()
        Me.optArredon_002 = New VBLibrary.VB6OptionButton()
        Me.optArredon_001 = New VBLibrary.VB6OptionButton()
        Me.optArredon_000 = New VBLibrary.VB6OptionButton()
        Me.cmdOK = New VBLibrary.VB6CommandButton()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(465, 49)
        Me.Picture1.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Opções de Arredondamento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(28, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(304, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Opções disponíveis para arredondamento de valores decimais."
        '
        'optArredon_006
        '
        Me.optArredon_006.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_006.Location = New System.Drawing.Point(16, 191)
        Me.optArredon_006.Name = "optArredon_006"
        Me.optArredon_006.Size = New System.Drawing.Size(213, 17)
        Me.optArredon_006.TabIndex = 14
        Me.optArredon_006.TabStop = True
        Me.optArredon_006.Text = "Arredonda fração cfe. terceiro decimal"
        Me.optArredon_006.UseVisualStyleBackColor = False
        '
        'txVlrIntervalo
        '
        Me.txVlrIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVlrIntervalo.Location = New System.Drawing.Point(184, 212)
        Me.txVlrIntervalo.MaxLength = 8
        Me.txVlrIntervalo.Multiline = True
        Me.txVlrIntervalo.Name = "txVlrIntervalo"
        Me.txVlrIntervalo.Size = New System.Drawing.Size(89, 19)
        Me.txVlrIntervalo.TabIndex = 13
        Me.txVlrIntervalo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optArredon_005
        '
        Me.optArredon_005.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_005.Location = New System.Drawing.Point(16, 212)
        Me.optArredon_005.Name = "optArredon_005"
        Me.optArredon_005.Size = New System.Drawing.Size(165, 17)
        Me.optArredon_005.TabIndex = 12
        Me.optArredon_005.TabStop = True
        Me.optArredon_005.Text = "Ajusta pelo intervalo dado"
        Me.optArredon_005.UseVisualStyleBackColor = False
        '
        'optArredon_004
        '
        Me.optArredon_004.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_004.Location = New System.Drawing.Point(16, 170)
        Me.optArredon_004.Name = "optArredon_004"
        Me.optArredon_004.Size = New System.Drawing.Size(249, 17)
        Me.optArredon_004.TabIndex = 10
        Me.optArredon_004.TabStop = True
        Me.optArredon_004.Text = "Trunca fração e arredonda p/ próximo inteiro"
        Me.optArredon_004.UseVisualStyleBackColor = False
        '
        'optArredon_003
        '
        Me.optArredon_003.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_003.Location = New System.Drawing.Point(16, 149)
        Me.optArredon_003.Name = "optArredon_003"
        Me.optArredon_003.Size = New System.Drawing.Size(181, 17)
        Me.optArredon_003.TabIndex = 9
        Me.optArredon_003.TabStop = True
        Me.optArredon_003.Text = "Arredonda fração pelo padrão"
        Me.optArredon_003.UseVisualStyleBackColor = False
        '
        'optArredon_002
        '
        Me.optArredon_002.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_002.Location = New System.Drawing.Point(16, 128)
        Me.optArredon_002.Name = "optArredon_002"
        Me.optArredon_002.Size = New System.Drawing.Size(226, 17)
        Me.optArredon_002.TabIndex = 8
        Me.optArredon_002.TabStop = True
        Me.optArredon_002.Text = "Arredonda fração p/ inteiro mais próximo"
        Me.optArredon_002.UseVisualStyleBackColor = False
        '
        'optArredon_001
        '
        Me.optArredon_001.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_001.Location = New System.Drawing.Point(16, 108)
        Me.optArredon_001.Name = "optArredon_001"
        Me.optArredon_001.Size = New System.Drawing.Size(153, 18)
        Me.optArredon_001.TabIndex = 7
        Me.optArredon_001.TabStop = True
        Me.optArredon_001.Text = "Trunca parte fracionária"
        Me.optArredon_001.UseVisualStyleBackColor = False
        '
        'optArredon_000
        '
        Me.optArredon_000.BackColor = System.Drawing.SystemColors.Control
        Me.optArredon_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArredon_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArredon_000.Location = New System.Drawing.Point(16, 88)
        Me.optArredon_000.Name = "optArredon_000"
        Me.optArredon_000.Size = New System.Drawing.Size(268, 17)
        Me.optArredon_000.TabIndex = 6
        Me.optArredon_000.TabStop = True
        Me.optArredon_000.Text = "Trunca fração excedente de duas casas ( Padrão)"
        Me.optArredon_000.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(372, 240)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 22)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&Continua"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(232, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(208, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Ex.: 12,5603 ---> 12,56; 12,5613 ---> 12,57"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(268, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Ex.: 12,nn ---> 13,00"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb_2D
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(16, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(384, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Selecione um modo de Arredondamento a ser aplicado ao resultado do reajuste:"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vb_2D
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(200, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "(Ex.: 12,444 --> 12,44 ; 12,445 --> 12,45)"
        '
        'Label3
        '
        Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.vb_2D
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Window
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(248, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(193, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "(Ex.: 12,49 ---> 12,00 ; 12,50 ---> 13,00)"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vb_2D
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(292, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "(Ex.: 12,3456 ---> 12,34)"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vb_2D
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(168, 111)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(Ex.: 12,34 ---> 12,00)"
        '
        'f76Arredondamento
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(465, 274)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.optArredon_006)
        Me.Controls.Add(Me.txVlrIntervalo)
        Me.Controls.Add(Me.optArredon_005)
        Me.Controls.Add(Me.optArredon_004)
        Me.Controls.Add(Me.optArredon_003)
        Me.Controls.Add(Me.optArredon_002)
        Me.Controls.Add(Me.optArredon_001)
        Me.Controls.Add(Me.optArredon_000)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 30203050
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(119, 128)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76Arredondamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Arredondamento"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents optArredon_006 As VBLibrary.VB6OptionButton
    Public WithEvents txVlrIntervalo As VBLibrary.VB6TextBox
    Public WithEvents optArredon_005 As VBLibrary.VB6OptionButton
    Public WithEvents optArredon_004 As VBLibrary.VB6OptionButton
    Public WithEvents optArredon_003 As VBLibrary.VB6OptionButton
    Public WithEvents optArredon_002 As VBLibrary.VB6OptionButton
    Public WithEvents optArredon_001 As VBLibrary.VB6OptionButton
    Public WithEvents optArredon_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdOK As VBLibrary.VB6CommandButton
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
#End Region
End Class
