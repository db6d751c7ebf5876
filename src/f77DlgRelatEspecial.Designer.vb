<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77DlgRelatEspecial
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
    Friend WithEvents lstRelat As VBLibrary.VB6ListBox
    Friend WithEvents cmdImprime As VBLibrary.VB6CommandButton
    Friend WithEvents cmdSai As VBLibrary.VB6CommandButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New VBLibrary.VB6Label
        Me.lstRelat = New VBLibrary.VB6ListBox
        Me.cmdImprime = New VBLibrary.VB6CommandButton
        Me.cmdSai = New VBLibrary.VB6CommandButton
        Me.SuspendLayout()
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Relatórios"
        Me.lstRelat.Name = "lstRelat"
        Me.lstRelat.Location = New System.Drawing.Point(12, 32)
        Me.lstRelat.Size = New System.Drawing.Size(396, 210)
        Me.lstRelat.TabIndex = 1
        Me.cmdImprime.Name = "cmdImprime"
        Me.cmdImprime.Location = New System.Drawing.Point(228, 258)
        Me.cmdImprime.Size = New System.Drawing.Size(85, 28)
        Me.cmdImprime.TabIndex = 2
        Me.cmdImprime.Text = "Imprime"
        Me.cmdSai.Name = "cmdSai"
        Me.cmdSai.Location = New System.Drawing.Point(323, 258)
        Me.cmdSai.Size = New System.Drawing.Size(85, 28)
        Me.cmdSai.TabIndex = 3
        Me.cmdSai.Text = "Sai"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 300)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstRelat)
        Me.Controls.Add(Me.cmdImprime)
        Me.Controls.Add(Me.cmdSai)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "f77DlgRelatEspecial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatórios Especiais"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
