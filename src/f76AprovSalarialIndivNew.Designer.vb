Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f76AprovSalarialIndivNew
#Region "Windows Form Designer generated code "
	Inherits VBLibrary.VB6Form 'Formulário herdou de VB6Form em vez de System.Windows.Form
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
		'Add any initialization after the InitializeComponent() call
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		grGrat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MSFlexGrid)(New VBLibrary.VB6MSFlexGrid() {grGrat_000})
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
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76AprovSalarialIndivNew))
        Me.cbTipoAprova = New VBLibrary.VB6ComboBox()
        Me.txAvalDesemp = New VBLibrary.VB6TextBox()
        Me.txLogPess = New VBLibrary.VB6TextBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.SSTab = New VBLibrary.VB6SSTab()
        Me.SSTab_TabPage0 = New System.Windows.Forms.TabPage()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.grGrat_000 = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab_TabPage1 = New System.Windows.Forms.TabPage()
        Me.grGrati = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab_TabPage2 = New System.Windows.Forms.TabPage()
        Me.grRem = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab_TabPage3 = New System.Windows.Forms.TabPage()
        Me.grGrade = New VBLibrary.VB6MSFlexGrid()
        Me.cmdAprova = New VBLibrary.VB6CommandButton()
        Me.grCot2 = New VBLibrary.VB6MSFlexGrid()
        Me.cmdEfetiva = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.lblAviso = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab.SuspendLayout()
        Me.SSTab_TabPage0.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrat_000, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab_TabPage1.SuspendLayout()
        CType(Me.grGrati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab_TabPage2.SuspendLayout()
        CType(Me.grRem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab_TabPage3.SuspendLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbTipoAprova
        '
        Me.cbTipoAprova.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTipoAprova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTipoAprova.Location = New System.Drawing.Point(88, 88)
        Me.cbTipoAprova.Name = "cbTipoAprova"
        Me.cbTipoAprova.Size = New System.Drawing.Size(67, 21)
        Me.cbTipoAprova.Style = VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTipoAprova.TabIndex = 18
        '
        'txAvalDesemp
        '
        Me.txAvalDesemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAvalDesemp.Location = New System.Drawing.Point(496, 522)
        Me.txAvalDesemp.MaxLength = 1490
        Me.txAvalDesemp.Multiline = True
        Me.txAvalDesemp.Name = "txAvalDesemp"
        Me.txAvalDesemp.ReadOnly = True
        Me.txAvalDesemp.ScrollBars = VBRUN.ScrollBarConstants.vbVertical
        Me.txAvalDesemp.Size = New System.Drawing.Size(333, 67)
        Me.txAvalDesemp.TabIndex = 17
        '
        'txLogPess
        '
        Me.txLogPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLogPess.Location = New System.Drawing.Point(74, 524)
        Me.txLogPess.MaxLength = 1490
        Me.txLogPess.Multiline = True
        Me.txLogPess.Name = "txLogPess"
        Me.txLogPess.ReadOnly = True
        Me.txLogPess.ScrollBars = VBRUN.ScrollBarConstants.vbVertical
        Me.txLogPess.Size = New System.Drawing.Size(333, 67)
        Me.txLogPess.TabIndex = 16
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.SSTab)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.Red
        Me.Frame1.Location = New System.Drawing.Point(2, 328)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(999, 189)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Histórico Salarial"
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.SSTab_TabPage0)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage1)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage2)
        Me.SSTab.Controls.Add(Me.SSTab_TabPage3)
        Me.SSTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab.Location = New System.Drawing.Point(6, 24)
        Me.SSTab.Multiline = True
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.ShowToolTips = True
        Me.SSTab.Size = New System.Drawing.Size(985, 155)
        Me.SSTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab.Tab = 0
        Me.SSTab.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab.TabIndex = 8
        Me.SSTab.TabMaxWidth = 0!
        '
        'SSTab_TabPage0
        '
        Me.SSTab_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage0.Controls.Add(Me.grCot)
        Me.SSTab_TabPage0.Controls.Add(Me.grGrat_000)
        Me.SSTab_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage0.Name = "SSTab_TabPage0"
        Me.SSTab_TabPage0.Size = New System.Drawing.Size(977, 127)
        Me.SSTab_TabPage0.TabIndex = 0
        Me.SSTab_TabPage0.Text = "Salários"
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.Cols = 13
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grCot.Location = New System.Drawing.Point(6, 8)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(971, 121)
        Me.grCot.TabIndex = 9
        Me.grCot.TabStop = False
        '
        'grGrat_000
        '
        Me.grGrat_000.AllowBigSelection = False
        Me.grGrat_000.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrat_000.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrat_000.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrat_000.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrat_000.BackColorSel = System.Drawing.Color.Empty
        Me.grGrat_000.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrat_000.Cols = 12
        Me.grGrat_000.FixedCols = 0
        Me.grGrat_000.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrat_000.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrat_000.ForeColorSel = System.Drawing.Color.Red
        Me.grGrat_000.FormatString = Nothing
        Me.grGrat_000.GridColor = System.Drawing.Color.Empty
        Me.grGrat_000.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrat_000.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrat_000.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrat_000.GridLineWidth = CType(0, Short)
        Me.grGrat_000.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grGrat_000.Location = New System.Drawing.Point(8, 8)
        Me.grGrat_000.Name = "grGrat_000"
        Me.grGrat_000.Redraw = False
        Me.grGrat_000.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrat_000.Size = New System.Drawing.Size(917, 253)
        Me.grGrat_000.TabIndex = 10
        Me.grGrat_000.TabStop = False
        '
        'SSTab_TabPage1
        '
        Me.SSTab_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage1.Controls.Add(Me.grGrati)
        Me.SSTab_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage1.Name = "SSTab_TabPage1"
        Me.SSTab_TabPage1.Size = New System.Drawing.Size(977, 127)
        Me.SSTab_TabPage1.TabIndex = 1
        Me.SSTab_TabPage1.Text = "Gratificações"
        '
        'grGrati
        '
        Me.grGrati.AllowBigSelection = False
        Me.grGrati.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrati.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrati.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrati.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrati.BackColorSel = System.Drawing.Color.Empty
        Me.grGrati.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrati.Cols = 13
        Me.grGrati.FixedCols = 0
        Me.grGrati.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrati.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrati.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrati.ForeColorSel = System.Drawing.Color.Red
        Me.grGrati.FormatString = Nothing
        Me.grGrati.GridColor = System.Drawing.Color.Empty
        Me.grGrati.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrati.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrati.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrati.GridLineWidth = CType(0, Short)
        Me.grGrati.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grGrati.Location = New System.Drawing.Point(6, 8)
        Me.grGrati.Name = "grGrati"
        Me.grGrati.Redraw = False
        Me.grGrati.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrati.Size = New System.Drawing.Size(969, 121)
        Me.grGrati.TabIndex = 15
        Me.grGrati.TabStop = False
        '
        'SSTab_TabPage2
        '
        Me.SSTab_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage2.Controls.Add(Me.grRem)
        Me.SSTab_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage2.Name = "SSTab_TabPage2"
        Me.SSTab_TabPage2.Size = New System.Drawing.Size(977, 127)
        Me.SSTab_TabPage2.TabIndex = 2
        Me.SSTab_TabPage2.Text = "Remuneração Complementar"
        '
        'grRem
        '
        Me.grRem.AllowBigSelection = False
        Me.grRem.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grRem.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grRem.BackColorBkg = System.Drawing.Color.Empty
        Me.grRem.BackColorFixed = System.Drawing.Color.Empty
        Me.grRem.BackColorSel = System.Drawing.Color.Empty
        Me.grRem.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grRem.Cols = 12
        Me.grRem.FixedCols = 0
        Me.grRem.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grRem.ForeColorFixed = System.Drawing.Color.Empty
        Me.grRem.ForeColorSel = System.Drawing.Color.Red
        Me.grRem.FormatString = Nothing
        Me.grRem.GridColor = System.Drawing.Color.Empty
        Me.grRem.GridColorFixed = System.Drawing.Color.Empty
        Me.grRem.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grRem.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grRem.GridLineWidth = CType(0, Short)
        Me.grRem.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grRem.Location = New System.Drawing.Point(6, 8)
        Me.grRem.Name = "grRem"
        Me.grRem.Redraw = False
        Me.grRem.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grRem.Size = New System.Drawing.Size(917, 121)
        Me.grRem.TabIndex = 11
        Me.grRem.TabStop = False
        '
        'SSTab_TabPage3
        '
        Me.SSTab_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab_TabPage3.Controls.Add(Me.grGrade)
        Me.SSTab_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab_TabPage3.Name = "SSTab_TabPage3"
        Me.SSTab_TabPage3.Size = New System.Drawing.Size(977, 127)
        Me.SSTab_TabPage3.TabIndex = 3
        Me.SSTab_TabPage3.Text = "Grade"
        '
        'grGrade
        '
        Me.grGrade.AllowBigSelection = False
        Me.grGrade.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrade.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrade.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrade.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrade.BackColorSel = System.Drawing.Color.Empty
        Me.grGrade.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrade.Cols = 12
        Me.grGrade.FixedCols = 0
        Me.grGrade.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrade.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrade.ForeColorSel = System.Drawing.Color.Red
        Me.grGrade.FormatString = Nothing
        Me.grGrade.GridColor = System.Drawing.Color.Empty
        Me.grGrade.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrade.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrade.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrade.GridLineWidth = CType(0, Short)
        Me.grGrade.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grGrade.Location = New System.Drawing.Point(6, 8)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrade.Size = New System.Drawing.Size(917, 121)
        Me.grGrade.TabIndex = 12
        Me.grGrade.TabStop = False
        '
        'cmdAprova
        '
        Me.cmdAprova.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAprova.Enabled = False
        Me.cmdAprova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAprova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAprova.Location = New System.Drawing.Point(844, 569)
        Me.cmdAprova.Name = "cmdAprova"
        Me.cmdAprova.Size = New System.Drawing.Size(73, 21)
        Me.cmdAprova.TabIndex = 6
        Me.cmdAprova.Text = "Aprova"
        Me.cmdAprova.UseVisualStyleBackColor = False
        Me.cmdAprova.Visible = False
        '
        'grCot2
        '
        Me.grCot2.AllowBigSelection = False
        Me.grCot2.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot2.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot2.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot2.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot2.BackColorSel = System.Drawing.Color.Empty
        Me.grCot2.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot2.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot2.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot2.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot2.FormatString = Nothing
        Me.grCot2.GridColor = System.Drawing.Color.Empty
        Me.grCot2.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot2.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot2.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot2.GridLineWidth = CType(0, Short)
        Me.grCot2.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot2.Location = New System.Drawing.Point(-1, 112)
        Me.grCot2.Name = "grCot2"
        Me.grCot2.Redraw = False
        Me.grCot2.Size = New System.Drawing.Size(1005, 215)
        Me.grCot2.TabIndex = 5
        '
        'cmdEfetiva
        '
        Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEfetiva.Location = New System.Drawing.Point(924, 569)
        Me.cmdEfetiva.Name = "cmdEfetiva"
        Me.cmdEfetiva.Size = New System.Drawing.Size(73, 21)
        Me.cmdEfetiva.TabIndex = 4
        Me.cmdEfetiva.Text = "Efetiva"
        Me.cmdEfetiva.UseVisualStyleBackColor = False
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
        Me.CRTBAR1.Size = New System.Drawing.Size(1004, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1004, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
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
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Manutenção de Cargos e Salários."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(2, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Tipo Aprovação"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(420, 524)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 64)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Avaliação de Desempenho"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 525)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 63)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Logística de Pessoal"
        '
        'lblAviso
        '
        Me.lblAviso.AutoSize = True
        Me.lblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(312, 91)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(51, 13)
        Me.lblAviso.TabIndex = 20
        Me.lblAviso.Text = "lblAviso"
        '
        'f76AprovSalarialIndivNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1004, 597)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cbTipoAprova)
        Me.Controls.Add(Me.txAvalDesemp)
        Me.Controls.Add(Me.txLogPess)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdAprova)
        Me.Controls.Add(Me.grCot2)
        Me.Controls.Add(Me.cmdEfetiva)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.HelpContextID = 30202000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76AprovSalarialIndivNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Salários"
        Me.Frame1.ResumeLayout(False)
        CType(Me.SSTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab.ResumeLayout(False)
        Me.SSTab_TabPage0.ResumeLayout(False)
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrat_000, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab_TabPage1.ResumeLayout(False)
        CType(Me.grGrati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab_TabPage2.ResumeLayout(False)
        CType(Me.grRem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab_TabPage3.ResumeLayout(False)
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents cbTipoAprova As VBLibrary.VB6ComboBox
	Public WithEvents txAvalDesemp As VBLibrary.VB6TextBox
	Public WithEvents txLogPess As VBLibrary.VB6TextBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents SSTab As VBLibrary.VB6SSTab
	Public WithEvents SSTab_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
	Public WithEvents grGrat_000 As VBLibrary.VB6MSFlexGrid
	Public WithEvents SSTab_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents grGrati As VBLibrary.VB6MSFlexGrid
	Public WithEvents SSTab_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents grRem As VBLibrary.VB6MSFlexGrid
	Public WithEvents SSTab_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
	Public WithEvents cmdAprova As VBLibrary.VB6CommandButton
	Public WithEvents grCot2 As VBLibrary.VB6MSFlexGrid
	Public WithEvents cmdEfetiva As VBLibrary.VB6CommandButton
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents lblAviso As System.Windows.Forms.Label
	Public grGrat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MSFlexGrid)
#End Region
End Class
