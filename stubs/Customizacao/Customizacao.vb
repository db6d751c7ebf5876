' Stand-in for the customization script host (outside program): shows the customization and the
' script it would run.
Namespace Global.ScriptCustomizacao

    Public Module Executor

        Public Function Executa(ByVal pNroModulo As Short, ByVal pCodigo As String, ByVal pNome As String, ByVal pScript As String) As Form
            Dim f As New Form With {.Text = "Customização " & pCodigo & " - " & pNome, .StartPosition = FormStartPosition.CenterScreen, .Size = New Drawing.Size(480, 260)}
            f.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both,
                .Text = "Módulo " & pNroModulo & vbNewLine & pScript})
            f.Show()
            Return f
        End Function

    End Module

End Namespace
