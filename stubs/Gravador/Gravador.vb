' Stand-in for the screen recorder (outside program): a window that says it was opened.
Namespace Global.GravadorTela

    Public Module Gravador

        Public Function Abre() As Form
            Dim f As New Form With {.Text = "Gravador de tela", .StartPosition = FormStartPosition.CenterScreen, .Size = New Drawing.Size(360, 140)}
            f.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter,
                .Text = "O gravador de tela não está disponível neste ambiente."})
            f.Show()
            Return f
        End Function

    End Module

End Namespace
