<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76SalarioProgConsulta
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents lblPercValor As VBLibrary.VB6Label
    Public WithEvents lblTipoReajuste As VBLibrary.VB6Label
    Public WithEvents Label24 As VBLibrary.VB6Label
    Public WithEvents Label23 As VBLibrary.VB6Label
    Public WithEvents lblSalarioProp As VBLibrary.VB6Label
    Public WithEvents Label21 As VBLibrary.VB6Label
    Public WithEvents lblVigenciaProp As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents lblTabelaProp As VBLibrary.VB6Label
    Public WithEvents lblNivelProp As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents lblGrupoProp As VBLibrary.VB6Label
    Public WithEvents lblClasseProp As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents lblCargoProp As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents lblMotivo As VBLibrary.VB6Label
    Public WithEvents lblCompet As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents lblServico As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents lblCargoAtual As VBLibrary.VB6Label
    Public WithEvents lblClasseAtual As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents lblNivelAtual As VBLibrary.VB6Label
    Public WithEvents lblTabelaAtual As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents lblVigenciaAtual As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents lblSalarioAtual As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents lblGrupoAtual As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
#End Region
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SalarioProgConsulta))
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.lblPercValor = New VBLibrary.VB6Label
        Me.lblTipoReajuste = New VBLibrary.VB6Label
        Me.Label24 = New VBLibrary.VB6Label
        Me.Label23 = New VBLibrary.VB6Label
        Me.lblSalarioProp = New VBLibrary.VB6Label
        Me.Label21 = New VBLibrary.VB6Label
        Me.lblVigenciaProp = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.lblTabelaProp = New VBLibrary.VB6Label
        Me.lblNivelProp = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.Label15 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.lblGrupoProp = New VBLibrary.VB6Label
        Me.lblClasseProp = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.lblCargoProp = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.lblMotivo = New VBLibrary.VB6Label
        Me.lblCompet = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.lblServico = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.lblCargoAtual = New VBLibrary.VB6Label
        Me.lblClasseAtual = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.lblNivelAtual = New VBLibrary.VB6Label
        Me.lblTabelaAtual = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.lblVigenciaAtual = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.lblSalarioAtual = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.lblGrupoAtual = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblPercValor)
        Me.Frame1.Controls.Add(Me.lblTipoReajuste)
        Me.Frame1.Controls.Add(Me.Label24)
        Me.Frame1.Controls.Add(Me.Label23)
        Me.Frame1.Controls.Add(Me.lblSalarioProp)
        Me.Frame1.Controls.Add(Me.Label21)
        Me.Frame1.Controls.Add(Me.lblVigenciaProp)
        Me.Frame1.Controls.Add(Me.Label19)
        Me.Frame1.Controls.Add(Me.lblTabelaProp)
        Me.Frame1.Controls.Add(Me.lblNivelProp)
        Me.Frame1.Controls.Add(Me.Label17)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.lblGrupoProp)
        Me.Frame1.Controls.Add(Me.lblClasseProp)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.lblCargoProp)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.lblMotivo)
        Me.Frame1.Controls.Add(Me.lblCompet)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.lblServico)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 184)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(445, 201)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Alteração Proposta"
        '
        'lblPercValor
        '
        Me.lblPercValor.BackColor = System.Drawing.SystemColors.Control
        Me.lblPercValor.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblPercValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercValor.ForeColor = System.Drawing.Color.Blue
        Me.lblPercValor.Location = New System.Drawing.Point(204, 176)
        Me.lblPercValor.Name = "lblPercValor"
        Me.lblPercValor.Size = New System.Drawing.Size(89, 17)
        Me.lblPercValor.TabIndex = 42
        Me.lblPercValor.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTipoReajuste
        '
        Me.lblTipoReajuste.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoReajuste.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblTipoReajuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoReajuste.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoReajuste.Location = New System.Drawing.Point(84, 176)
        Me.lblTipoReajuste.Name = "lblTipoReajuste"
        Me.lblTipoReajuste.Size = New System.Drawing.Size(97, 17)
        Me.lblTipoReajuste.TabIndex = 41
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 13)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "Tipo Reajuste"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(1, 152)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 13)
        Me.Label23.TabIndex = 39
        Me.Label23.Text = "Vigência"
        '
        'lblSalarioProp
        '
        Me.lblSalarioProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblSalarioProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblSalarioProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalarioProp.ForeColor = System.Drawing.Color.Blue
        Me.lblSalarioProp.Location = New System.Drawing.Point(312, 152)
        Me.lblSalarioProp.Name = "lblSalarioProp"
        Me.lblSalarioProp.Size = New System.Drawing.Size(121, 17)
        Me.lblSalarioProp.TabIndex = 38
        Me.lblSalarioProp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(276, 152)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "Salário"
        '
        'lblVigenciaProp
        '
        Me.lblVigenciaProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblVigenciaProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblVigenciaProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVigenciaProp.ForeColor = System.Drawing.Color.Blue
        Me.lblVigenciaProp.Location = New System.Drawing.Point(52, 152)
        Me.lblVigenciaProp.Name = "lblVigenciaProp"
        Me.lblVigenciaProp.Size = New System.Drawing.Size(205, 17)
        Me.lblVigenciaProp.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(9, 132)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Tabela"
        '
        'lblTabelaProp
        '
        Me.lblTabelaProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabelaProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblTabelaProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabelaProp.ForeColor = System.Drawing.Color.Blue
        Me.lblTabelaProp.Location = New System.Drawing.Point(52, 132)
        Me.lblTabelaProp.Name = "lblTabelaProp"
        Me.lblTabelaProp.Size = New System.Drawing.Size(381, 17)
        Me.lblTabelaProp.TabIndex = 34
        '
        'lblNivelProp
        '
        Me.lblNivelProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblNivelProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblNivelProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivelProp.ForeColor = System.Drawing.Color.Blue
        Me.lblNivelProp.Location = New System.Drawing.Point(388, 108)
        Me.lblNivelProp.Name = "lblNivelProp"
        Me.lblNivelProp.Size = New System.Drawing.Size(45, 17)
        Me.lblNivelProp.TabIndex = 33
        Me.lblNivelProp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(352, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Nível"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(183, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Classe"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(13, 108)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Grupo"
        '
        'lblGrupoProp
        '
        Me.lblGrupoProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupoProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblGrupoProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupoProp.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupoProp.Location = New System.Drawing.Point(52, 108)
        Me.lblGrupoProp.Name = "lblGrupoProp"
        Me.lblGrupoProp.Size = New System.Drawing.Size(89, 17)
        Me.lblGrupoProp.TabIndex = 29
        '
        'lblClasseProp
        '
        Me.lblClasseProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblClasseProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblClasseProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseProp.ForeColor = System.Drawing.Color.Blue
        Me.lblClasseProp.Location = New System.Drawing.Point(224, 108)
        Me.lblClasseProp.Name = "lblClasseProp"
        Me.lblClasseProp.Size = New System.Drawing.Size(89, 17)
        Me.lblClasseProp.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(14, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Cargo"
        '
        'lblCargoProp
        '
        Me.lblCargoProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargoProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblCargoProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargoProp.ForeColor = System.Drawing.Color.Blue
        Me.lblCargoProp.Location = New System.Drawing.Point(52, 88)
        Me.lblCargoProp.Name = "lblCargoProp"
        Me.lblCargoProp.Size = New System.Drawing.Size(381, 17)
        Me.lblCargoProp.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(58, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Motivo"
        '
        'lblMotivo
        '
        Me.lblMotivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblMotivo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotivo.ForeColor = System.Drawing.Color.Blue
        Me.lblMotivo.Location = New System.Drawing.Point(100, 60)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(313, 17)
        Me.lblMotivo.TabIndex = 24
        '
        'lblCompet
        '
        Me.lblCompet.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompet.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompet.ForeColor = System.Drawing.Color.Blue
        Me.lblCompet.Location = New System.Drawing.Point(100, 40)
        Me.lblCompet.Name = "lblCompet"
        Me.lblCompet.Size = New System.Drawing.Size(73, 17)
        Me.lblCompet.TabIndex = 23
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(28, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Competência"
        '
        'lblServico
        '
        Me.lblServico.BackColor = System.Drawing.SystemColors.Control
        Me.lblServico.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServico.ForeColor = System.Drawing.Color.Blue
        Me.lblServico.Location = New System.Drawing.Point(100, 20)
        Me.lblServico.Name = "lblServico"
        Me.lblServico.Size = New System.Drawing.Size(209, 17)
        Me.lblServico.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Tipo de Alteração"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lblCargoAtual)
        Me.Frame2.Controls.Add(Me.lblClasseAtual)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.lblNivelAtual)
        Me.Frame2.Controls.Add(Me.lblTabelaAtual)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.lblVigenciaAtual)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.lblSalarioAtual)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.lblGrupoAtual)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 76)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(445, 101)
        Me.Frame2.TabIndex = 4
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Cargo Atual"
        '
        'lblCargoAtual
        '
        Me.lblCargoAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargoAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblCargoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargoAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblCargoAtual.Location = New System.Drawing.Point(48, 16)
        Me.lblCargoAtual.Name = "lblCargoAtual"
        Me.lblCargoAtual.Size = New System.Drawing.Size(381, 17)
        Me.lblCargoAtual.TabIndex = 18
        '
        'lblClasseAtual
        '
        Me.lblClasseAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblClasseAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblClasseAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblClasseAtual.Location = New System.Drawing.Point(216, 36)
        Me.lblClasseAtual.Name = "lblClasseAtual"
        Me.lblClasseAtual.Size = New System.Drawing.Size(89, 17)
        Me.lblClasseAtual.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(175, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Classe"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(348, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Nível"
        '
        'lblNivelAtual
        '
        Me.lblNivelAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblNivelAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblNivelAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivelAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblNivelAtual.Location = New System.Drawing.Point(384, 36)
        Me.lblNivelAtual.Name = "lblNivelAtual"
        Me.lblNivelAtual.Size = New System.Drawing.Size(45, 17)
        Me.lblNivelAtual.TabIndex = 14
        Me.lblNivelAtual.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTabelaAtual
        '
        Me.lblTabelaAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabelaAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblTabelaAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabelaAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblTabelaAtual.Location = New System.Drawing.Point(48, 56)
        Me.lblTabelaAtual.Name = "lblTabelaAtual"
        Me.lblTabelaAtual.Size = New System.Drawing.Size(381, 17)
        Me.lblTabelaAtual.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(5, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Tabela"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(-3, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Vigência"
        '
        'lblVigenciaAtual
        '
        Me.lblVigenciaAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblVigenciaAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblVigenciaAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVigenciaAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblVigenciaAtual.Location = New System.Drawing.Point(48, 76)
        Me.lblVigenciaAtual.Name = "lblVigenciaAtual"
        Me.lblVigenciaAtual.Size = New System.Drawing.Size(205, 17)
        Me.lblVigenciaAtual.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(5, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Código"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(266, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Salário"
        '
        'lblSalarioAtual
        '
        Me.lblSalarioAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblSalarioAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblSalarioAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalarioAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblSalarioAtual.Location = New System.Drawing.Point(308, 76)
        Me.lblSalarioAtual.Name = "lblSalarioAtual"
        Me.lblSalarioAtual.Size = New System.Drawing.Size(121, 17)
        Me.lblSalarioAtual.TabIndex = 7
        Me.lblSalarioAtual.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(9, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Grupo"
        '
        'lblGrupoAtual
        '
        Me.lblGrupoAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupoAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.lblGrupoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupoAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupoAtual.Location = New System.Drawing.Point(48, 36)
        Me.lblGrupoAtual.Name = "lblGrupoAtual"
        Me.lblGrupoAtual.Size = New System.Drawing.Size(89, 17)
        Me.lblGrupoAtual.TabIndex = 5
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(460, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Consulta Programação"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Mostra a Programação de Alteração Futura selecionada."
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 49)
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
        Me.stBar_Control.Location = New System.Drawing.Point(0, 49)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(213, 22)
        Me.stBar_Control.TabIndex = 3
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
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Número de Matrícula"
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
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Nome do Colaborador"
        '
        'f76SalarioProgConsulta
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(460, 392)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 30204100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76SalarioProgConsulta"
        Me.Text = "Manutenção Individual"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
