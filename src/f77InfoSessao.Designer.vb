<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77InfoSessao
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
    Friend WithEvents lblUsuario As VBLibrary.VB6Label
    Friend WithEvents Label2 As VBLibrary.VB6Label
    Friend WithEvents lblEstacao As VBLibrary.VB6Label
    Friend WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents lblEmpresa As VBLibrary.VB6Label
    Friend WithEvents Label4 As VBLibrary.VB6Label
    Friend WithEvents lblVersao As VBLibrary.VB6Label
    Friend WithEvents Label5 As VBLibrary.VB6Label
    Friend WithEvents lblBanco As VBLibrary.VB6Label
    Friend WithEvents cmdOk As VBLibrary.VB6CommandButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New VBLibrary.VB6Label
        Me.lblUsuario = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.lblEstacao = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.lblEmpresa = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.lblVersao = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.lblBanco = New VBLibrary.VB6Label
        Me.cmdOk = New VBLibrary.VB6CommandButton
        Me.SuspendLayout()
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(110, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuário"
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Location = New System.Drawing.Point(130, 15)
        Me.lblUsuario.Size = New System.Drawing.Size(255, 18)
        Me.lblUsuario.TabIndex = 1
        Me.lblUsuario.Text = ""
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Estação"
        Me.lblEstacao.Name = "lblEstacao"
        Me.lblEstacao.Location = New System.Drawing.Point(130, 42)
        Me.lblEstacao.Size = New System.Drawing.Size(255, 18)
        Me.lblEstacao.TabIndex = 3
        Me.lblEstacao.Text = ""
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Empresa"
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Location = New System.Drawing.Point(130, 69)
        Me.lblEmpresa.Size = New System.Drawing.Size(255, 18)
        Me.lblEmpresa.TabIndex = 5
        Me.lblEmpresa.Text = ""
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Versão do módulo"
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Location = New System.Drawing.Point(130, 96)
        Me.lblVersao.Size = New System.Drawing.Size(255, 18)
        Me.lblVersao.TabIndex = 7
        Me.lblVersao.Text = ""
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Size = New System.Drawing.Size(110, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Banco de dados"
        Me.lblBanco.Name = "lblBanco"
        Me.lblBanco.Location = New System.Drawing.Point(130, 123)
        Me.lblBanco.Size = New System.Drawing.Size(255, 18)
        Me.lblBanco.TabIndex = 9
        Me.lblBanco.Text = ""
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Location = New System.Drawing.Point(300, 190)
        Me.cmdOk.Size = New System.Drawing.Size(85, 28)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Text = "OK"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 230)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblEstacao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblEmpresa)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblVersao)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblBanco)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f77InfoSessao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informações da Sessão"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
