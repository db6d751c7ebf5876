' Stand-in for the system calculator (outside program, started by the main window as calc.exe):
' a window titled "Calculadora" that works out the arithmetic expression typed.

Public Module Calculadora

    Sub Main()
        Dim f As New Form With {.Text = "Calculadora", .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False,
                                .ClientSize = New System.Drawing.Size(260, 64)}
        Dim t As New TextBox With {.Left = 8, .Top = 8, .Width = 244}
        Dim r As New Label With {.Left = 8, .Top = 36, .Width = 244, .TextAlign = System.Drawing.ContentAlignment.MiddleRight}
        AddHandler t.KeyDown, Sub(s, e)
                                  If e.KeyCode <> Keys.Enter Then Return
                                  Try
                                      r.Text = Convert.ToString(New System.Data.DataTable().Compute(t.Text.Replace(","c, "."c), ""))
                                  Catch ex As Exception
                                      r.Text = "Expressão inválida"
                                  End Try
                              End Sub
        f.Controls.Add(t) : f.Controls.Add(r)
        Application.Run(f)
    End Sub

End Module
