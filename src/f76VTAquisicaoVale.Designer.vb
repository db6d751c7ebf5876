<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76VTAquisicaoVale
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents frAqs As VBLibrary.VB6Frame
    Public WithEvents cmdHistAqs As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlst As VBLibrary.VB6CommandButton
    Public WithEvents Text2 As VBLibrary.VB6TextBox
    Public WithEvents Text1 As VBLibrary.VB6TextBox
    Public WithEvents txNroFilial As VBLibrary.VB6TextBox
    Public WithEvents txNomeFilial As VBLibrary.VB6TextBox
    Public WithEvents IndValor As VBLibrary.VB6TextBox
    Public WithEvents cmdConfirma As VBLibrary.VB6CommandButton
    Public WithEvents cmdCancel As VBLibrary.VB6CommandButton
    Public WithEvents IndData As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76VTAquisicaoVale))
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label13 = New VBLibrary.VB6Label
		Me.Label12 = New VBLibrary.VB6Label
		Me.PL1 = New CRPLst80.PL
		Me.grCot = New VBLibrary.VB6MSFlexGrid
		Me.frAqs = New VBLibrary.VB6Frame
		Me.cmdHistAqs = New VBLibrary.VB6CommandButton
		Me.cmdPlst = New VBLibrary.VB6CommandButton
		Me.Text2 = New VBLibrary.VB6TextBox
		Me.Text1 = New VBLibrary.VB6TextBox
		Me.txNroFilial = New VBLibrary.VB6TextBox
		Me.txNomeFilial = New VBLibrary.VB6TextBox
		Me.IndValor = New VBLibrary.VB6TextBox
		Me.cmdConfirma = New VBLibrary.VB6CommandButton
		Me.cmdCancel = New VBLibrary.VB6CommandButton
		Me.IndData = New VBLibrary.VB6MaskEdBox
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label4 = New VBLibrary.VB6Label
		Me.Label6 = New VBLibrary.VB6Label
		Me.Label7 = New VBLibrary.VB6Label
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frAqs.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Picture1.AutoRedraw = True
		Me.Picture1.AutoSize = True
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.None2
		Me.Picture1.Controls.Add(Me.Label13)
		Me.Picture1.Controls.Add(Me.Label12)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(556, 49)
		Me.Picture1.TabIndex = 18
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 4)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(174, 13)
		Me.Label13.TabIndex = 20
		Me.Label13.Text = "Aquisição de Vale Transporte"
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(24, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(244, 13)
		Me.Label12.TabIndex = 19
		Me.Label12.Text = "Rotina de registro da aquisição de vale transporte."
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(532, 504)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 19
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
		Me.grCot.Location = New System.Drawing.Point(8, 88)
		Me.grCot.Name = "grCot"
		Me.grCot.Redraw = False
		Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
		Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.grCot.Size = New System.Drawing.Size(540, 273)
		Me.grCot.TabIndex = 16
		Me.frAqs.BackColor = System.Drawing.SystemColors.Control
		Me.frAqs.Controls.Add(Me.cmdHistAqs)
		Me.frAqs.Controls.Add(Me.cmdPlst)
		Me.frAqs.Controls.Add(Me.Text2)
		Me.frAqs.Controls.Add(Me.Text1)
		Me.frAqs.Controls.Add(Me.txNroFilial)
		Me.frAqs.Controls.Add(Me.txNomeFilial)
		Me.frAqs.Controls.Add(Me.IndValor)
		Me.frAqs.Controls.Add(Me.cmdConfirma)
		Me.frAqs.Controls.Add(Me.cmdCancel)
		Me.frAqs.Controls.Add(Me.IndData)
		Me.frAqs.Controls.Add(Me.Label1)
		Me.frAqs.Controls.Add(Me.Label2)
		Me.frAqs.Controls.Add(Me.Label3)
		Me.frAqs.Controls.Add(Me.Label4)
		Me.frAqs.Controls.Add(Me.Label6)
		Me.frAqs.Controls.Add(Me.Label7)
		Me.frAqs.Enabled = False
		Me.frAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frAqs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frAqs.Location = New System.Drawing.Point(8, 368)
		Me.frAqs.Name = "frAqs"
		Me.frAqs.Size = New System.Drawing.Size(540, 153)
		Me.frAqs.TabIndex = 5
		Me.frAqs.TabStop = False
		Me.frAqs.Text = "Aquisição"
		Me.cmdHistAqs.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHistAqs.Enabled = False
		Me.cmdHistAqs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdHistAqs.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHistAqs.HelpContextID = 503200
		Me.cmdHistAqs.Location = New System.Drawing.Point(394, 116)
		Me.cmdHistAqs.Name = "cmdHistAqs"
		Me.cmdHistAqs.Size = New System.Drawing.Size(133, 22)
		Me.cmdHistAqs.TabIndex = 4
		Me.cmdHistAqs.Text = "&Histórico de Aquisições"
		Me.cmdHistAqs.UseVisualStyleBackColor = False
		Me.cmdPlst.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst.Location = New System.Drawing.Point(73, 75)
		Me.cmdPlst.Name = "cmdPlst"
		Me.cmdPlst.Picture = CType(resources.GetObject("cmdPlst.Picture"), System.Drawing.Image)
		Me.cmdPlst.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst.TabIndex = 17
		Me.cmdPlst.Text = "..."
		Me.cmdPlst.UseVisualStyleBackColor = False
		Me.Text2.Enabled = False
		Me.Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.Location = New System.Drawing.Point(112, 36)
		Me.Text2.Name = "Text2"
		Me.Text2.Size = New System.Drawing.Size(415, 20)
		Me.Text2.TabIndex = 9
		Me.Text2.TabStop = False
		Me.Text1.Enabled = False
		Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.Location = New System.Drawing.Point(12, 36)
		Me.Text1.Name = "Text1"
		Me.Text1.Size = New System.Drawing.Size(85, 20)
		Me.Text1.TabIndex = 8
		Me.Text1.TabStop = False
		Me.txNroFilial.Enabled = False
		Me.txNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroFilial.Location = New System.Drawing.Point(12, 76)
		Me.txNroFilial.Name = "txNroFilial"
		Me.txNroFilial.Size = New System.Drawing.Size(57, 20)
		Me.txNroFilial.TabIndex = 7
		Me.txNomeFilial.Enabled = False
		Me.txNomeFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeFilial.Location = New System.Drawing.Point(112, 76)
		Me.txNomeFilial.Name = "txNomeFilial"
		Me.txNomeFilial.Size = New System.Drawing.Size(415, 20)
		Me.txNomeFilial.TabIndex = 6
		Me.IndValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.IndValor.Location = New System.Drawing.Point(112, 116)
		Me.IndValor.Name = "IndValor"
		Me.IndValor.Size = New System.Drawing.Size(121, 20)
		Me.IndValor.TabIndex = 1
		Me.cmdConfirma.BackColor = System.Drawing.SystemColors.Control
		Me.cmdConfirma.Enabled = False
		Me.cmdConfirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdConfirma.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdConfirma.HelpContextID = 503200
		Me.cmdConfirma.Location = New System.Drawing.Point(239, 116)
		Me.cmdConfirma.Name = "cmdConfirma"
		Me.cmdConfirma.Size = New System.Drawing.Size(73, 22)
		Me.cmdConfirma.TabIndex = 2
		Me.cmdConfirma.Text = "Con&firma"
		Me.cmdConfirma.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Enabled = False
		Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.HelpContextID = 503200
		Me.cmdCancel.Location = New System.Drawing.Point(316, 116)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 22)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "&Cancela"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.IndData.AllowPromptAsInput = False
		Me.IndData.ClipMode = VBLibrary.MSMask.ClipModeConstants.PromptInclude
		Me.IndData.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.IndData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.IndData.HidePromptOnLeave = True
		Me.IndData.Location = New System.Drawing.Point(12, 116)
		Me.IndData.Name = "IndData"
		Me.IndData.ResetOnPrompt = False
		Me.IndData.ResetOnSpace = False
		Me.IndData.Size = New System.Drawing.Size(85, 20)
		Me.IndData.TabIndex = 0
		Me.IndData.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(33, 13)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "Linha"
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(109, 20)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(73, 13)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "Denominação"
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(109, 60)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(35, 13)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "Nome"
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(9, 60)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(50, 13)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "Nro. Filial"
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(9, 100)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(30, 13)
		Me.Label6.TabIndex = 11
		Me.Label6.Text = "Data"
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(110, 100)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(53, 13)
		Me.Label7.TabIndex = 10
		Me.Label7.Text = "Aquisição"
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(556, 39)
		Me.CRTBAR1.TabIndex = 21
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(556, 530)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.grCot)
		Me.Controls.Add(Me.frAqs)
		Me.HelpContextID = 30304000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(10, 63)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f76VTAquisicaoVale"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Aquisição de Vale Transporte"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frAqs.ResumeLayout(False)
		Me.frAqs.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
