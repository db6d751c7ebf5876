<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDICSB
    Inherits VBLibrary.VB6MdiForm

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDICSB))
        Me.ImageList1 = New VBLibrary.VB6ImageList()
        Me.ImageList1_Control = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New VBLibrary.VB6ImageList()
        Me.ImageList2_Control = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New VBLibrary.VB6Timer(Me.components)
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Toolbar = New VBLibrary.VB6Toolbar()
        Me.Toolbar_Control = New System.Windows.Forms.ToolStrip()
        Me.Toolbar_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolbar_Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button5 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolbar_Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button9 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button10 = New System.Windows.Forms.ToolStripSeparator()
        Me.Toolbar_Button11 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button12 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button13 = New System.Windows.Forms.ToolStripLabel()
        Me.Toolbar_Button14 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button15 = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar_Button99 = New System.Windows.Forms.ToolStripButton()
        Me.picSelEmp = New VBLibrary.VB6PictureBox()
        Me.cbEmpresa = New VBLibrary.VB6ComboBox()
        Me.cmdFecha = New VBLibrary.VB6CommandButton()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.MenuStrip1 = New VBLibrary.VB6MainMenu()
        Me.mnuArquivo = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_003 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuArqOpc_005 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuArqOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuCadastros = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_002 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadOpc_003 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_005 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_007 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCadOpc_008 = New VBLibrary.VB6Menu()
        Me.mnuCadOpc_009 = New VBLibrary.VB6Menu()
        Me.mnuSalarios = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSalOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuReajOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuReajOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuReajOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuReajOpc_003 = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_006 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSalOpc_007 = New VBLibrary.VB6Menu()
        Me.mnuSalOpc_008 = New VBLibrary.VB6Menu()
        Me.mnuValeTrans = New VBLibrary.VB6Menu()
        Me.mnuVTOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuVTOpc_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuVTOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuVTOpc_003 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuVTOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuVTOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuVTOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuVTOpc_007 = New VBLibrary.VB6Menu()
        Me.mnuOpcoes = New VBLibrary.VB6Menu()
        Me.mnuRelat = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_001 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_002 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_003 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_004 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_005 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_006 = New VBLibrary.VB6Menu()
        Me.mnuRelOpc_007 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRelOpc_008 = New VBLibrary.VB6Menu()
        Me.mnuCustom = New VBLibrary.VB6Menu()
        Me.mnuCustomOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuAjuda = New VBLibrary.VB6Menu()
        Me.mnuAjuOpc_000 = New VBLibrary.VB6Menu()
        Me.mnuAjuOpc_001 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAjuOpc_002 = New VBLibrary.VB6Menu()
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar_Control.SuspendLayout()
        CType(Me.picSelEmp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picSelEmp.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageList = Me.ImageList1_Control
        Me.ImageList1.MaskColor = System.Drawing.Color.Silver
        Me.ImageList1.Name = "ImageList1"
        Me.ImageList1.Name6 = "ImageList1"
        Me.ImageList1.ParentForm = Me
        '
        'ImageList1_Control
        '
        Me.ImageList1_Control.ImageStream = CType(resources.GetObject("ImageList1_Control.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1_Control.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1_Control.Images.SetKeyName(0, "")
        Me.ImageList1_Control.Images.SetKeyName(1, "")
        Me.ImageList1_Control.Images.SetKeyName(2, "")
        Me.ImageList1_Control.Images.SetKeyName(3, "")
        Me.ImageList1_Control.Images.SetKeyName(4, "")
        Me.ImageList1_Control.Images.SetKeyName(5, "")
        Me.ImageList1_Control.Images.SetKeyName(6, "")
        Me.ImageList1_Control.Images.SetKeyName(7, "")
        Me.ImageList1_Control.Images.SetKeyName(8, "")
        Me.ImageList1_Control.Images.SetKeyName(9, "")
        Me.ImageList1_Control.Images.SetKeyName(10, "")
        Me.ImageList1_Control.Images.SetKeyName(11, "")
        Me.ImageList1_Control.Images.SetKeyName(12, "")
        Me.ImageList1_Control.Images.SetKeyName(13, "")
        Me.ImageList1_Control.Images.SetKeyName(14, "")
        Me.ImageList1_Control.Images.SetKeyName(15, "")
        Me.ImageList1_Control.Images.SetKeyName(16, "")
        Me.ImageList1_Control.Images.SetKeyName(17, "")
        Me.ImageList1_Control.Images.SetKeyName(18, "")
        '
        'ImageList2
        '
        Me.ImageList2.ImageList = Me.ImageList2_Control
        Me.ImageList2.MaskColor = System.Drawing.Color.Silver
        Me.ImageList2.Name = "ImageList2"
        Me.ImageList2.Name6 = "ImageList2"
        Me.ImageList2.ParentForm = Me
        '
        'ImageList2_Control
        '
        Me.ImageList2_Control.ImageStream = CType(resources.GetObject("ImageList2_Control.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2_Control.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2_Control.Images.SetKeyName(0, "")
        Me.ImageList2_Control.Images.SetKeyName(1, "")
        Me.ImageList2_Control.Images.SetKeyName(2, "")
        Me.ImageList2_Control.Images.SetKeyName(3, "")
        Me.ImageList2_Control.Images.SetKeyName(4, "")
        Me.ImageList2_Control.Images.SetKeyName(5, "")
        Me.ImageList2_Control.Images.SetKeyName(6, "")
        Me.ImageList2_Control.Images.SetKeyName(7, "")
        Me.ImageList2_Control.Images.SetKeyName(8, "")
        '
        'Timer1
        '
        Me.Timer1.Name6 = "Timer1"
        Me.Timer1.ParentForm = Me
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 333)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 333)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(620, 22)
        Me.stBar_Control.TabIndex = 5
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & vbCr & "2000" & vbLf
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "DSN (BD) em uso"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "AutoSize" & vbCr & "1" & vbLf
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Empresa correntemente selecionada"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Status do Módulo"
        '
        'stBar_Panel4
        '
        Me.stBar_Panel4.AutoSize = False
        Me.stBar_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel4.DoubleClickEnabled = True
        Me.stBar_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.Name = "stBar_Panel4"
        Me.stBar_Panel4.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.ToolTipText = "Versão do Módulo"
        '
        'Toolbar
        '
        Me.Toolbar.ButtonHeight = 329.7451!
        Me.Toolbar.ButtonWidth = 345.0425!
        Me.Toolbar.ImageList = Me.ImageList1
        Me.Toolbar.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(2, 2)
        Me.Toolbar.ToolStrip = Me.Toolbar_Control
        '
        'Toolbar_Control
        '
        Me.Toolbar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Control.ImageList = Me.ImageList1.ImageList
        Me.Toolbar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Toolbar_Button1, Me.Toolbar_Button2, Me.Toolbar_Button3, Me.Toolbar_Button4, Me.Toolbar_Button5, Me.Toolbar_Button6, Me.Toolbar_Button7, Me.Toolbar_Button8, Me.Toolbar_Button9, Me.Toolbar_Button10, Me.Toolbar_Button11, Me.Toolbar_Button12, Me.Toolbar_Button13, Me.Toolbar_Button14, Me.Toolbar_Button15, Me.Toolbar_Button99})
        Me.Toolbar_Control.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar_Control.Name = "Toolbar_Control"
        Me.Toolbar_Control.Size = New System.Drawing.Size(620, 25)
        Me.Toolbar_Control.TabIndex = 4
        '
        'Toolbar_Button1
        '
        Me.Toolbar_Button1.AutoSize = False
        Me.Toolbar_Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button1.ImageIndex = 0
        Me.Toolbar_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button1.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button1.Name = "Toolbar_Button1"
        Me.Toolbar_Button1.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button1.Tag = "Key" & vbCr & "SAI" & vbLf
        Me.Toolbar_Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button1.ToolTipText = "Encerra o Programa"
        '
        'Toolbar_Button2
        '
        Me.Toolbar_Button2.AutoSize = False
        Me.Toolbar_Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button2.ImageIndex = 12
        Me.Toolbar_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button2.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button2.Name = "Toolbar_Button2"
        Me.Toolbar_Button2.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button2.Tag = "Key" & vbCr & "EMPRESA" & vbLf
        Me.Toolbar_Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button2.ToolTipText = "Seleciona Empresa"
        '
        'Toolbar_Button3
        '
        Me.Toolbar_Button3.AutoSize = False
        Me.Toolbar_Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button3.Name = "Toolbar_Button3"
        Me.Toolbar_Button3.Size = New System.Drawing.Size(7, 22)
        Me.Toolbar_Button3.Tag = "Style" & vbCr & "3" & vbLf
        '
        'Toolbar_Button4
        '
        Me.Toolbar_Button4.AutoSize = False
        Me.Toolbar_Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button4.ImageIndex = 1
        Me.Toolbar_Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button4.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button4.Name = "Toolbar_Button4"
        Me.Toolbar_Button4.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button4.Tag = "Key" & vbCr & "CALENDAR" & vbLf
        Me.Toolbar_Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button4.ToolTipText = "Abre o Calendário"
        '
        'Toolbar_Button5
        '
        Me.Toolbar_Button5.AutoSize = False
        Me.Toolbar_Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button5.ImageIndex = 2
        Me.Toolbar_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button5.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button5.Name = "Toolbar_Button5"
        Me.Toolbar_Button5.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button5.Tag = "Key" & vbCr & "CALC" & vbLf
        Me.Toolbar_Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button5.ToolTipText = "Abre a Calculadora do Windows"
        '
        'Toolbar_Button6
        '
        Me.Toolbar_Button6.AutoSize = False
        Me.Toolbar_Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button6.ImageIndex = 3
        Me.Toolbar_Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button6.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button6.Name = "Toolbar_Button6"
        Me.Toolbar_Button6.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button6.Tag = "Key" & vbCr & "AJUDA" & vbLf
        Me.Toolbar_Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button6.ToolTipText = "Invoca a Ajuda on-line"
        '
        'Toolbar_Button7
        '
        Me.Toolbar_Button7.AutoSize = False
        Me.Toolbar_Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button7.Name = "Toolbar_Button7"
        Me.Toolbar_Button7.Size = New System.Drawing.Size(7, 22)
        Me.Toolbar_Button7.Tag = "Style" & vbCr & "3" & vbLf
        '
        'Toolbar_Button8
        '
        Me.Toolbar_Button8.AutoSize = False
        Me.Toolbar_Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button8.ImageIndex = 4
        Me.Toolbar_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button8.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button8.Name = "Toolbar_Button8"
        Me.Toolbar_Button8.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button8.Tag = "Key" & vbCr & "CARGO" & vbLf
        Me.Toolbar_Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button8.ToolTipText = "Cadastro de Cargos"
        '
        'Toolbar_Button9
        '
        Me.Toolbar_Button9.AutoSize = False
        Me.Toolbar_Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button9.ImageIndex = 5
        Me.Toolbar_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button9.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button9.Name = "Toolbar_Button9"
        Me.Toolbar_Button9.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button9.Tag = "Key" & vbCr & "TABSALAR" & vbLf
        Me.Toolbar_Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button9.ToolTipText = "Tabela Salarial Punctual"
        '
        'Toolbar_Button10
        '
        Me.Toolbar_Button10.AutoSize = False
        Me.Toolbar_Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button10.Name = "Toolbar_Button10"
        Me.Toolbar_Button10.Size = New System.Drawing.Size(7, 22)
        Me.Toolbar_Button10.Tag = "Style" & vbCr & "3" & vbLf
        '
        'Toolbar_Button11
        '
        Me.Toolbar_Button11.AutoSize = False
        Me.Toolbar_Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button11.ImageIndex = 6
        Me.Toolbar_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button11.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button11.Name = "Toolbar_Button11"
        Me.Toolbar_Button11.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button11.Tag = "Key" & vbCr & "MANTINDIV" & vbLf
        Me.Toolbar_Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button11.ToolTipText = "Manutenção Salarial Individual"
        '
        'Toolbar_Button12
        '
        Me.Toolbar_Button12.AutoSize = False
        Me.Toolbar_Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button12.ImageIndex = 7
        Me.Toolbar_Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button12.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button12.Name = "Toolbar_Button12"
        Me.Toolbar_Button12.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button12.Tag = "Key" & vbCr & "HISTORICO" & vbLf
        Me.Toolbar_Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button12.ToolTipText = "Abre o Histórico Salarial"
        '
        'Toolbar_Button13
        '
        Me.Toolbar_Button13.AutoSize = False
        Me.Toolbar_Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button13.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button13.Name = "Toolbar_Button13"
        Me.Toolbar_Button13.Size = New System.Drawing.Size(0, 22)
        Me.Toolbar_Button13.Tag = "Style" & vbCr & "4" & vbLf
        Me.Toolbar_Button13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Toolbar_Button14
        '
        Me.Toolbar_Button14.AutoSize = False
        Me.Toolbar_Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button14.ImageIndex = 16
        Me.Toolbar_Button14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button14.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button14.Name = "Toolbar_Button14"
        Me.Toolbar_Button14.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button14.Tag = "Key" & vbCr & "VTLINHAS" & vbLf
        Me.Toolbar_Button14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button14.ToolTipText = "Linhas de Transporte"
        '
        'Toolbar_Button15
        '
        Me.Toolbar_Button15.AutoSize = False
        Me.Toolbar_Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button15.ImageIndex = 17
        Me.Toolbar_Button15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Toolbar_Button15.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button15.Name = "Toolbar_Button15"
        Me.Toolbar_Button15.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button15.Tag = "Key" & vbCr & "VTLININDIV" & vbLf
        Me.Toolbar_Button15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button15.ToolTipText = "Linhas de Transporte Individuais"
        '
        'Toolbar_Button99
        '
        Me.Toolbar_Button99.AutoSize = False
        Me.Toolbar_Button99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Button99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Toolbar_Button99.Image = CType(resources.GetObject("Toolbar_Button99.Image"), System.Drawing.Image)
        Me.Toolbar_Button99.ImageTransparentColor = System.Drawing.Color.Silver
        Me.Toolbar_Button99.Name = "Toolbar_Button99"
        Me.Toolbar_Button99.Size = New System.Drawing.Size(23, 22)
        Me.Toolbar_Button99.Tag = "Key" & vbCr & "GRAVATELA" & vbLf
        Me.Toolbar_Button99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Toolbar_Button99.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Toolbar_Button99.ToolTipText = "Grava a tela"
        '
        'picSelEmp
        '
        Me.picSelEmp.BackColor = System.Drawing.SystemColors.Control
        Me.picSelEmp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picSelEmp.Controls.Add(Me.cbEmpresa)
        Me.picSelEmp.Controls.Add(Me.cmdFecha)
        Me.picSelEmp.Controls.Add(Me.Label1)
        Me.picSelEmp.Dock = System.Windows.Forms.DockStyle.Top
        Me.picSelEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picSelEmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picSelEmp.Location = New System.Drawing.Point(0, 49)
        Me.picSelEmp.Name = "picSelEmp"
        Me.picSelEmp.Size = New System.Drawing.Size(620, 29)
        Me.picSelEmp.TabIndex = 0
        '
        'cbEmpresa
        '
        Me.cbEmpresa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEmpresa.Location = New System.Drawing.Point(110, 2)
        Me.cbEmpresa.Name = "cbEmpresa"
        Me.cbEmpresa.Size = New System.Drawing.Size(441, 21)
        Me.cbEmpresa.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbEmpresa.TabIndex = 1
        '
        'cmdFecha
        '
        Me.cmdFecha.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFecha.Location = New System.Drawing.Point(555, 1)
        Me.cmdFecha.Name = "cmdFecha"
        Me.cmdFecha.Size = New System.Drawing.Size(53, 23)
        Me.cmdFecha.TabIndex = 2
        Me.cmdFecha.Text = "&Fecha"
        Me.cmdFecha.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Selecione Empresa"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivo, Me.mnuCadastros, Me.mnuSalarios, Me.mnuValeTrans, Me.mnuOpcoes, Me.mnuRelat, Me.mnuCustom, Me.mnuAjuda})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(620, 24)
        Me.MenuStrip1.TabIndex = 3
        '
        'mnuArquivo
        '
        Me.mnuArquivo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArqOpc_000, Me.mnuArqOpc_001, Me.mnuArqOpc_002, Me.mnuArqOpc_003, Me.mnuArqOpc_004, Me.mnuArqOpc_005, Me.mnuArqOpc_006})
        Me.mnuArquivo.Name = "mnuArquivo"
        Me.mnuArquivo.Size = New System.Drawing.Size(55, 20)
        Me.mnuArquivo.Text = "&Arquivo"
        '
        'mnuArqOpc_000
        '
        Me.mnuArqOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_000.Name = "mnuArqOpc_000"
        Me.mnuArqOpc_000.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_000.Text = "Seleção de &Empresa"
        '
        'mnuArqOpc_001
        '
        Me.mnuArqOpc_001.Name = "mnuArqOpc_001"
        Me.mnuArqOpc_001.Size = New System.Drawing.Size(190, 6)
        '
        'mnuArqOpc_002
        '
        Me.mnuArqOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_002.Name = "mnuArqOpc_002"
        Me.mnuArqOpc_002.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_002.Text = "&Altera a Senha..."
        '
        'mnuArqOpc_003
        '
        Me.mnuArqOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_003.Name = "mnuArqOpc_003"
        Me.mnuArqOpc_003.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.mnuArqOpc_003.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_003.Text = "Bloqueia Módulo"
        '
        'mnuArqOpc_004
        '
        Me.mnuArqOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_004.Name = "mnuArqOpc_004"
        Me.mnuArqOpc_004.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_004.Text = "&Mostra títulos Toolbar"
        '
        'mnuArqOpc_005
        '
        Me.mnuArqOpc_005.Name = "mnuArqOpc_005"
        Me.mnuArqOpc_005.Size = New System.Drawing.Size(190, 6)
        '
        'mnuArqOpc_006
        '
        Me.mnuArqOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuArqOpc_006.Name = "mnuArqOpc_006"
        Me.mnuArqOpc_006.Size = New System.Drawing.Size(193, 22)
        Me.mnuArqOpc_006.Text = "&Sair"
        '
        'mnuCadastros
        '
        Me.mnuCadastros.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCadOpc_000, Me.mnuCadOpc_001, Me.mnuCadOpc_002, Me.mnuCadOpc_003, Me.mnuCadOpc_004, Me.mnuCadOpc_005, Me.mnuCadOpc_006, Me.mnuCadOpc_007, Me.mnuCadOpc_008, Me.mnuCadOpc_009})
        Me.mnuCadastros.HelpContextID = 30100000
        Me.mnuCadastros.Name = "mnuCadastros"
        Me.mnuCadastros.Size = New System.Drawing.Size(66, 20)
        Me.mnuCadastros.Text = "&Cadastros"
        '
        'mnuCadOpc_000
        '
        Me.mnuCadOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_000.Name = "mnuCadOpc_000"
        Me.mnuCadOpc_000.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_000.Text = "&Grupos de Atividades"
        '
        'mnuCadOpc_001
        '
        Me.mnuCadOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_001.Name = "mnuCadOpc_001"
        Me.mnuCadOpc_001.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_001.Text = "&Cargos"
        '
        'mnuCadOpc_002
        '
        Me.mnuCadOpc_002.Name = "mnuCadOpc_002"
        Me.mnuCadOpc_002.Size = New System.Drawing.Size(223, 6)
        '
        'mnuCadOpc_003
        '
        Me.mnuCadOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_003.Name = "mnuCadOpc_003"
        Me.mnuCadOpc_003.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_003.Text = "&Tabelas Salariais"
        '
        'mnuCadOpc_004
        '
        Me.mnuCadOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_004.Name = "mnuCadOpc_004"
        Me.mnuCadOpc_004.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_004.Text = "Tabelas Salarial de &Referência"
        '
        'mnuCadOpc_005
        '
        Me.mnuCadOpc_005.Name = "mnuCadOpc_005"
        Me.mnuCadOpc_005.Size = New System.Drawing.Size(223, 6)
        '
        'mnuCadOpc_006
        '
        Me.mnuCadOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_006.Name = "mnuCadOpc_006"
        Me.mnuCadOpc_006.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_006.Text = "&Funções Gratificadas"
        '
        'mnuCadOpc_007
        '
        Me.mnuCadOpc_007.Name = "mnuCadOpc_007"
        Me.mnuCadOpc_007.Size = New System.Drawing.Size(223, 6)
        '
        'mnuCadOpc_008
        '
        Me.mnuCadOpc_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_008.Name = "mnuCadOpc_008"
        Me.mnuCadOpc_008.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_008.Text = "Job Id"
        '
        'mnuCadOpc_009
        '
        Me.mnuCadOpc_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCadOpc_009.Name = "mnuCadOpc_009"
        Me.mnuCadOpc_009.Size = New System.Drawing.Size(226, 22)
        Me.mnuCadOpc_009.Text = "&Solicitação de Alteração Salarial"
        '
        'mnuSalarios
        '
        Me.mnuSalarios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSalOpc_000, Me.mnuSalOpc_001, Me.mnuSalOpc_002, Me.mnuSalOpc_003, Me.mnuSalOpc_004, Me.mnuSalOpc_005, Me.mnuSalOpc_006, Me.mnuSalOpc_007, Me.mnuSalOpc_008})
        Me.mnuSalarios.Name = "mnuSalarios"
        Me.mnuSalarios.Size = New System.Drawing.Size(56, 20)
        Me.mnuSalarios.Text = "&Salários"
        '
        'mnuSalOpc_000
        '
        Me.mnuSalOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_000.Name = "mnuSalOpc_000"
        Me.mnuSalOpc_000.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_000.Text = "Faixas Salariais por Cargo"
        '
        'mnuSalOpc_001
        '
        Me.mnuSalOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_001.Name = "mnuSalOpc_001"
        Me.mnuSalOpc_001.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_001.Text = "&Manutenção Individual"
        '
        'mnuSalOpc_002
        '
        Me.mnuSalOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_002.Name = "mnuSalOpc_002"
        Me.mnuSalOpc_002.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_002.Text = "Aprovações (Manutenção Individual)"
        '
        'mnuSalOpc_003
        '
        Me.mnuSalOpc_003.Name = "mnuSalOpc_003"
        Me.mnuSalOpc_003.Size = New System.Drawing.Size(245, 6)
        '
        'mnuSalOpc_004
        '
        Me.mnuSalOpc_004.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReajOpc_000, Me.mnuReajOpc_001, Me.mnuReajOpc_002, Me.mnuReajOpc_003})
        Me.mnuSalOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_004.HelpContextID = 30200000
        Me.mnuSalOpc_004.Name = "mnuSalOpc_004"
        Me.mnuSalOpc_004.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_004.Text = "&Reajustes"
        '
        'mnuReajOpc_000
        '
        Me.mnuReajOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuReajOpc_000.Name = "mnuReajOpc_000"
        Me.mnuReajOpc_000.Size = New System.Drawing.Size(214, 22)
        Me.mnuReajOpc_000.Text = "&Salários Independentes"
        '
        'mnuReajOpc_001
        '
        Me.mnuReajOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuReajOpc_001.Name = "mnuReajOpc_001"
        Me.mnuReajOpc_001.Size = New System.Drawing.Size(214, 22)
        Me.mnuReajOpc_001.Text = "&Tabela Salarial"
        '
        'mnuReajOpc_002
        '
        Me.mnuReajOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuReajOpc_002.Name = "mnuReajOpc_002"
        Me.mnuReajOpc_002.Size = New System.Drawing.Size(214, 22)
        Me.mnuReajOpc_002.Text = "Tabela Salarial de &Referência"
        '
        'mnuReajOpc_003
        '
        Me.mnuReajOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuReajOpc_003.Name = "mnuReajOpc_003"
        Me.mnuReajOpc_003.Size = New System.Drawing.Size(214, 22)
        Me.mnuReajOpc_003.Text = "&Gratificações"
        '
        'mnuSalOpc_005
        '
        Me.mnuSalOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_005.Name = "mnuSalOpc_005"
        Me.mnuSalOpc_005.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_005.Text = "&Alterações Salariais Programadas"
        '
        'mnuSalOpc_006
        '
        Me.mnuSalOpc_006.Name = "mnuSalOpc_006"
        Me.mnuSalOpc_006.Size = New System.Drawing.Size(245, 6)
        '
        'mnuSalOpc_007
        '
        Me.mnuSalOpc_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_007.Name = "mnuSalOpc_007"
        Me.mnuSalOpc_007.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_007.Text = "Histórico"
        '
        'mnuSalOpc_008
        '
        Me.mnuSalOpc_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuSalOpc_008.Name = "mnuSalOpc_008"
        Me.mnuSalOpc_008.Size = New System.Drawing.Size(248, 22)
        Me.mnuSalOpc_008.Text = "Enquadramento de Nível Salarial"
        '
        'mnuValeTrans
        '
        Me.mnuValeTrans.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVTOpc_000, Me.mnuVTOpc_001, Me.mnuVTOpc_002, Me.mnuVTOpc_003, Me.mnuVTOpc_004, Me.mnuVTOpc_005, Me.mnuVTOpc_006, Me.mnuVTOpc_007})
        Me.mnuValeTrans.Name = "mnuValeTrans"
        Me.mnuValeTrans.Size = New System.Drawing.Size(94, 20)
        Me.mnuValeTrans.Text = "&Vale Transporte"
        '
        'mnuVTOpc_000
        '
        Me.mnuVTOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVTOpc_000.Name = "mnuVTOpc_000"
        Me.mnuVTOpc_000.Size = New System.Drawing.Size(232, 22)
        Me.mnuVTOpc_000.Text = "&Linhas de Transporte"
        '
        'mnuVTOpc_001
        '
        Me.mnuVTOpc_001.Name = "mnuVTOpc_001"
        Me.mnuVTOpc_001.Size = New System.Drawing.Size(229, 6)
        '
        'mnuVTOpc_002
        '
        Me.mnuVTOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVTOpc_002.Name = "mnuVTOpc_002"
        Me.mnuVTOpc_002.Size = New System.Drawing.Size(232, 22)
        Me.mnuVTOpc_002.Text = "Linhas por &Pessoa"
        '
        'mnuVTOpc_003
        '
        Me.mnuVTOpc_003.Name = "mnuVTOpc_003"
        Me.mnuVTOpc_003.Size = New System.Drawing.Size(229, 6)
        '
        'mnuVTOpc_004
        '
        Me.mnuVTOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVTOpc_004.Name = "mnuVTOpc_004"
        Me.mnuVTOpc_004.Size = New System.Drawing.Size(232, 22)
        Me.mnuVTOpc_004.Text = "&Mapa de Utilização "
        '
        'mnuVTOpc_005
        '
        Me.mnuVTOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVTOpc_005.Name = "mnuVTOpc_005"
        Me.mnuVTOpc_005.Size = New System.Drawing.Size(232, 22)
        Me.mnuVTOpc_005.Text = "&Aquisição "
        '
        'mnuVTOpc_006
        '
        Me.mnuVTOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVTOpc_006.Name = "mnuVTOpc_006"
        Me.mnuVTOpc_006.Size = New System.Drawing.Size(232, 22)
        Me.mnuVTOpc_006.Text = "&Apuração e Atualização  Estoque"
        '
        'mnuVTOpc_007
        '
        Me.mnuVTOpc_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuVTOpc_007.Name = "mnuVTOpc_007"
        Me.mnuVTOpc_007.Size = New System.Drawing.Size(232, 22)
        Me.mnuVTOpc_007.Text = "&Distribuição"
        '
        'mnuOpcoes
        '
        Me.mnuOpcoes.HelpContextID = 30500000
        Me.mnuOpcoes.Name = "mnuOpcoes"
        Me.mnuOpcoes.Size = New System.Drawing.Size(56, 20)
        Me.mnuOpcoes.Text = "&Opções"
        '
        'mnuRelat
        '
        Me.mnuRelat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRelOpc_000, Me.mnuRelOpc_001, Me.mnuRelOpc_002, Me.mnuRelOpc_003, Me.mnuRelOpc_004, Me.mnuRelOpc_005, Me.mnuRelOpc_006, Me.mnuRelOpc_007, Me.mnuRelOpc_008})
        Me.mnuRelat.HelpContextID = 30400000
        Me.mnuRelat.Name = "mnuRelat"
        Me.mnuRelat.Size = New System.Drawing.Size(66, 20)
        Me.mnuRelat.Text = "&Relatórios"
        '
        'mnuRelOpc_000
        '
        Me.mnuRelOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_000.Name = "mnuRelOpc_000"
        Me.mnuRelOpc_000.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_000.Text = "&Relação de Cargos e Salários"
        '
        'mnuRelOpc_001
        '
        Me.mnuRelOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_001.Name = "mnuRelOpc_001"
        Me.mnuRelOpc_001.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_001.Text = "&Colaboradores por Faixa de Referência"
        '
        'mnuRelOpc_002
        '
        Me.mnuRelOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_002.Name = "mnuRelOpc_002"
        Me.mnuRelOpc_002.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_002.Text = "&Evolução Salarial Individual"
        '
        'mnuRelOpc_003
        '
        Me.mnuRelOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_003.Name = "mnuRelOpc_003"
        Me.mnuRelOpc_003.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_003.Text = "Resumo &Salarial"
        '
        'mnuRelOpc_004
        '
        Me.mnuRelOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_004.Name = "mnuRelOpc_004"
        Me.mnuRelOpc_004.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_004.Text = "&HeadCount x TurnOver"
        '
        'mnuRelOpc_005
        '
        Me.mnuRelOpc_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_005.Name = "mnuRelOpc_005"
        Me.mnuRelOpc_005.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_005.Text = "Controle &Aumento Salarial"
        '
        'mnuRelOpc_006
        '
        Me.mnuRelOpc_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_006.Name = "mnuRelOpc_006"
        Me.mnuRelOpc_006.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_006.Text = "Res&umos Cargos e Salários"
        '
        'mnuRelOpc_007
        '
        Me.mnuRelOpc_007.Name = "mnuRelOpc_007"
        Me.mnuRelOpc_007.Size = New System.Drawing.Size(255, 6)
        '
        'mnuRelOpc_008
        '
        Me.mnuRelOpc_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuRelOpc_008.Name = "mnuRelOpc_008"
        Me.mnuRelOpc_008.Size = New System.Drawing.Size(258, 22)
        Me.mnuRelOpc_008.Text = "&Especiais..."
        '
        'mnuCustom
        '
        Me.mnuCustom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCustomOpc_000})
        Me.mnuCustom.Name = "mnuCustom"
        Me.mnuCustom.Size = New System.Drawing.Size(85, 20)
        Me.mnuCustom.Text = "Customi&zação"
        '
        'mnuCustomOpc_000
        '
        Me.mnuCustomOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCustomOpc_000.Name = "mnuCustomOpc_000"
        Me.mnuCustomOpc_000.Size = New System.Drawing.Size(132, 22)
        Me.mnuCustomOpc_000.Text = "<lista vazia>"
        '
        'mnuAjuda
        '
        Me.mnuAjuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAjuOpc_000, Me.mnuAjuOpc_001, Me.mnuAjuOpc_002})
        Me.mnuAjuda.Name = "mnuAjuda"
        Me.mnuAjuda.Size = New System.Drawing.Size(46, 20)
        Me.mnuAjuda.Text = "Aj&uda"
        '
        'mnuAjuOpc_000
        '
        Me.mnuAjuOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAjuOpc_000.Name = "mnuAjuOpc_000"
        Me.mnuAjuOpc_000.Size = New System.Drawing.Size(181, 22)
        Me.mnuAjuOpc_000.Text = "&Procurar ajuda sobre..."
        '
        'mnuAjuOpc_001
        '
        Me.mnuAjuOpc_001.Name = "mnuAjuOpc_001"
        Me.mnuAjuOpc_001.Size = New System.Drawing.Size(178, 6)
        '
        'mnuAjuOpc_002
        '
        Me.mnuAjuOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuAjuOpc_002.Name = "mnuAjuOpc_002"
        Me.mnuAjuOpc_002.Size = New System.Drawing.Size(181, 22)
        Me.mnuAjuOpc_002.Text = "&Sobre o Mitadex..."
        '
        'MDICSB
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 355)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.picSelEmp)
        Me.Controls.Add(Me.Toolbar_Control)
        Me.Controls.Add(Me.Toolbar)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 30000000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(100, 153)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(636, 394)
        Me.Name = "MDICSB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "Mod_CES_basico"
        Me.Text = "CR Cargos, Sal. e Benef. Básicos V.8.0"
        Me.Controls.SetChildIndex(Me.stBar_Control, 0)
        Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
        Me.Controls.SetChildIndex(Me.Toolbar, 0)
        Me.Controls.SetChildIndex(Me.Toolbar_Control, 0)
        Me.Controls.SetChildIndex(Me.picSelEmp, 0)
        Me.Controls.SetChildIndex(Me.stBar, 0)
        CType(Me.ImageList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar_Control.ResumeLayout(False)
        Me.Toolbar_Control.PerformLayout()
        CType(Me.picSelEmp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picSelEmp.ResumeLayout(False)
        Me.picSelEmp.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public mnuArqOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCadOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuSalOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuReajOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuVTOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuRelOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCustomOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuAjuOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)

    Public WithEvents ImageList1 As VBLibrary.VB6ImageList
    Public WithEvents ImageList2 As VBLibrary.VB6ImageList
    Public WithEvents Timer1 As VBLibrary.VB6Timer
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents Toolbar As VBLibrary.VB6Toolbar
    Public WithEvents picSelEmp As VBLibrary.VB6PictureBox
    Public WithEvents cmdFecha As VBLibrary.VB6CommandButton
    Public WithEvents cbEmpresa As VBLibrary.VB6ComboBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents MenuStrip1 As VBLibrary.VB6MainMenu
    Public WithEvents mnuArquivo As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuArqOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuArqOpc_005 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuArqOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuCadastros As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_002 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCadOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_005 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCadOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_007 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCadOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuCadOpc_009 As VBLibrary.VB6Menu
    Public WithEvents mnuSalarios As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_003 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSalOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuReajOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuReajOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuReajOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuReajOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_006 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSalOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuSalOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuValeTrans As VBLibrary.VB6Menu
    Public WithEvents mnuVTOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuVTOpc_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuVTOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuVTOpc_003 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuVTOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuVTOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuVTOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuVTOpc_007 As VBLibrary.VB6Menu
    Public WithEvents mnuOpcoes As VBLibrary.VB6Menu
    Public WithEvents mnuRelat As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_001 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_002 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_003 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_004 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_005 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_006 As VBLibrary.VB6Menu
    Public WithEvents mnuRelOpc_007 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelOpc_008 As VBLibrary.VB6Menu
    Public WithEvents mnuCustom As VBLibrary.VB6Menu
    Public WithEvents mnuCustomOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuda As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_000 As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_001 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAjuOpc_002 As VBLibrary.VB6Menu
    Public WithEvents ImageList2_Control As System.Windows.Forms.ImageList
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents Toolbar_Control As System.Windows.Forms.ToolStrip
    Public WithEvents Toolbar_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button6 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button8 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Toolbar_Button11 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button12 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button13 As System.Windows.Forms.ToolStripLabel
    Public WithEvents Toolbar_Button14 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button15 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar_Button99 As System.Windows.Forms.ToolStripButton
    Public WithEvents ImageList1_Control As System.Windows.Forms.ImageList
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
End Class
