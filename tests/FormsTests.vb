' Every screen of the program opens (designers, split files, resources).
Public Class FormsTests

    <Fact>
    Public Sub TodasAsTelas_AbremEFecham()
        Inicia("T01", "Empresa Teste", "ATELAS", MsgBoxResult.Ok)
        Dim falhas As New List(Of String)
        Dim tipos = GetType(PelmeRa.MDICSB).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso x IsNot GetType(PelmeRa.MDICSB) AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing).ToList()
        Assert.True(tipos.Count >= 60, "screens found: " & tipos.Count)
        ' Mono hands an exception thrown in Load or in a window message to this event instead of to Show.
        Dim atual As String = ""
        Dim erroJanela As Threading.ThreadExceptionEventHandler = Sub(s, e) falhas.Add(atual & ": " & e.Exception.Message)
        AddHandler Application.ThreadException, erroJanela
        Try
            For Each tipo In tipos
                Dim f As Form = Nothing
                atual = tipo.Name
                Try
                    f = CType(Activator.CreateInstance(tipo), Form)
                    f.Show()
                    Application.DoEvents()
                Catch ex As Exception
                    falhas.Add(tipo.Name & ": " & If(ex.InnerException, ex).Message)
                Finally
                    ' A screen without a close box is left through its toolbar's Sair, as its user does.
                    Dim barra = If(f Is Nothing OrElse f.ControlBox, Nothing, TryCast(f.GetType().GetField("_CRTBAR1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(f), CRToolBar80.CRTBAR))
                    If barra IsNot Nothing AndAlso Not f.IsDisposed Then Botao(barra, "SAI")
                    If f IsNot Nothing AndAlso Not f.IsDisposed Then f.Close() : f.Dispose()
                End Try
            Next
        Finally
            RemoveHandler Application.ThreadException, erroJanela
            Fecha()
        End Try
        Assert.True(falhas.Count = 0, String.Join(Environment.NewLine, falhas))
    End Sub
End Class
