<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76VTLinhaEdita
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As VBLibrary.VB6Label
    Friend WithEvents txCodLinha As VBLibrary.VB6TextBox
    Friend WithEvents Label2 As VBLibrary.VB6Label
    Friend WithEvents txDenominacao As VBLibrary.VB6TextBox
    Friend WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents txCodPrestador As VBLibrary.VB6TextBox
    Friend WithEvents lblPrestador As VBLibrary.VB6Label
    Friend WithEvents Label4 As VBLibrary.VB6Label
    Friend WithEvents cbTipoPassagem As VBLibrary.VB6ComboBox
    Friend WithEvents Label5 As VBLibrary.VB6Label
    Friend WithEvents txCodIndicEconomico As VBLibrary.VB6TextBox
    Friend WithEvents chkHabilitado As VBLibrary.VB6CheckBox
    Friend WithEvents cmdOk As VBLibrary.VB6CommandButton
    Friend WithEvents cmdCancela As VBLibrary.VB6CommandButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New VBLibrary.VB6Label
        Me.txCodLinha = New VBLibrary.VB6TextBox
        Me.Label2 = New VBLibrary.VB6Label
        Me.txDenominacao = New VBLibrary.VB6TextBox
        Me.Label3 = New VBLibrary.VB6Label
        Me.txCodPrestador = New VBLibrary.VB6TextBox
        Me.lblPrestador = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.cbTipoPassagem = New VBLibrary.VB6ComboBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.txCodIndicEconomico = New VBLibrary.VB6TextBox
        Me.chkHabilitado = New VBLibrary.VB6CheckBox
        Me.cmdOk = New VBLibrary.VB6CommandButton
        Me.cmdCancela = New VBLibrary.VB6CommandButton
        Me.SuspendLayout()
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(100, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código"
        Me.txCodLinha.Name = "txCodLinha"
        Me.txCodLinha.Location = New System.Drawing.Point(120, 12)
        Me.txCodLinha.Size = New System.Drawing.Size(90, 20)
        Me.txCodLinha.TabIndex = 1
        Me.txCodLinha.Text = ""
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(100, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Denominação"
        Me.txDenominacao.Name = "txDenominacao"
        Me.txDenominacao.Location = New System.Drawing.Point(120, 42)
        Me.txDenominacao.Size = New System.Drawing.Size(280, 20)
        Me.txDenominacao.TabIndex = 3
        Me.txDenominacao.Text = ""
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Size = New System.Drawing.Size(100, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Prestador"
        Me.txCodPrestador.Name = "txCodPrestador"
        Me.txCodPrestador.Location = New System.Drawing.Point(120, 72)
        Me.txCodPrestador.Size = New System.Drawing.Size(90, 20)
        Me.txCodPrestador.TabIndex = 5
        Me.txCodPrestador.Text = ""
        Me.lblPrestador.Name = "lblPrestador"
        Me.lblPrestador.Location = New System.Drawing.Point(215, 75)
        Me.lblPrestador.Size = New System.Drawing.Size(190, 18)
        Me.lblPrestador.TabIndex = 6
        Me.lblPrestador.Text = ""
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Size = New System.Drawing.Size(100, 18)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Tipo de Passagem"
        Me.cbTipoPassagem.Name = "cbTipoPassagem"
        Me.cbTipoPassagem.Location = New System.Drawing.Point(120, 102)
        Me.cbTipoPassagem.Size = New System.Drawing.Size(140, 21)
        Me.cbTipoPassagem.TabIndex = 8
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Size = New System.Drawing.Size(105, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Indicador Econômico"
        Me.txCodIndicEconomico.Name = "txCodIndicEconomico"
        Me.txCodIndicEconomico.Location = New System.Drawing.Point(120, 132)
        Me.txCodIndicEconomico.Size = New System.Drawing.Size(90, 20)
        Me.txCodIndicEconomico.TabIndex = 10
        Me.txCodIndicEconomico.Text = ""
        Me.chkHabilitado.Name = "chkHabilitado"
        Me.chkHabilitado.Location = New System.Drawing.Point(120, 162)
        Me.chkHabilitado.Size = New System.Drawing.Size(140, 20)
        Me.chkHabilitado.TabIndex = 11
        Me.chkHabilitado.Text = "Desabilitada"
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Location = New System.Drawing.Point(220, 205)
        Me.cmdOk.Size = New System.Drawing.Size(85, 28)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Text = "OK"
        Me.cmdCancela.Name = "cmdCancela"
        Me.cmdCancela.Location = New System.Drawing.Point(315, 205)
        Me.cmdCancela.Size = New System.Drawing.Size(85, 28)
        Me.cmdCancela.TabIndex = 13
        Me.cmdCancela.Text = "Cancela"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 250)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txCodLinha)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txDenominacao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txCodPrestador)
        Me.Controls.Add(Me.lblPrestador)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbTipoPassagem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txCodIndicEconomico)
        Me.Controls.Add(Me.chkHabilitado)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancela)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f76VTLinhaEdita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Linha de Transporte"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
