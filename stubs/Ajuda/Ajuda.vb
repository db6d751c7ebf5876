' Stand-in for the help viewer (outside program): shows which help file was asked for.
Namespace Global.VisualizadorAjuda

    Public Module Ajuda

        Public Function Abre(ByVal pArquivo As String) As Form
            Dim f As New Form With {.Text = "Ajuda", .StartPosition = FormStartPosition.CenterScreen, .Size = New Drawing.Size(420, 160)}
            f.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter,
                .Text = "Arquivo de ajuda: " & pArquivo & vbNewLine & vbNewLine &
                        "O visualizador de ajuda não está disponível neste ambiente."})
            f.Show()
            Return f
        End Function

    End Module

End Namespace
