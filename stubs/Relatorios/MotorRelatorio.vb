' Stand-in for the report engine (the maker's report manager drives an outside report renderer with
' .rpt files; neither exists here). It renders a plain page of what the program asked for - report
' file, title, data source, selection formula, formulas and subreports - and shows it in a preview
' window or writes it to a file.
Namespace Global.RelatoriosStandIn

    Public Class PedidoRelatorio
        Public Arquivo As String = ""
        Public Titulo As String = ""
        Public Conexao As String = ""
        Public Selecao As String = ""
        Public Formulas As New List(Of String)
        Public Subrelatorios As New List(Of PedidoRelatorio)

        ' Name/value lines of the page.
        Public Function Linhas() As List(Of String())
            Dim l As New List(Of String())
            If Titulo <> "" Then l.Add({"Título", Titulo})
            l.Add({"Relatório", Arquivo})
            If Conexao <> "" Then l.Add({"Fonte de dados", Conexao})
            l.Add({"Fórmula de seleção", Selecao})
            For Each f As String In Formulas
                l.Add({"Fórmula", f})
            Next
            For Each s As PedidoRelatorio In Subrelatorios
                For Each x As String() In s.Linhas()
                    l.Add({"Subrelatório " & s.Arquivo & ": " & x(0), x(1)})
                Next
            Next
            Return l
        End Function

        Public Function Texto() As String
            Dim sb As New System.Text.StringBuilder
            For Each x As String() In Linhas()
                sb.Append(x(0)).Append(": ").Append(x(1)).Append(vbCrLf)
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class FPreviaRelatorio
        Inherits Form
        Public ReadOnly txPagina As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
            .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .WordWrap = False,
            .BackColor = Color.White, .ForeColor = Color.Black}
        Public Sub New(ByVal pTitulo As String, ByVal pTexto As String, ByVal pLargura As Integer, ByVal pAltura As Integer)
            Text = pTitulo
            Size = New Size(pLargura, pAltura)
            txPagina.Text = pTexto
            Controls.Add(txPagina)
        End Sub
    End Class

    Public Class MotorRelatorio
        Public Shared Sub MostraPrevia(ByVal pTitulo As String, ByVal pPedido As PedidoRelatorio, ByVal pLargura As Integer, ByVal pAltura As Integer)
            Dim f As New FPreviaRelatorio(pTitulo, pPedido.Texto(), pLargura, pAltura)
            f.Show()
        End Sub

        ' Writes the page as text, or as separated values ("name";"value" lines).
        Public Shared Sub Exporta(ByVal pArquivo As String, ByVal pSeparado As Boolean, ByVal pPedido As PedidoRelatorio)
            If Not pSeparado Then
                IO.File.WriteAllText(pArquivo, pPedido.Texto())
                Exit Sub
            End If
            Dim sb As New System.Text.StringBuilder
            For Each x As String() In pPedido.Linhas()
                sb.Append("""" & x(0).Replace("""", """""") & """;""" & x(1).Replace("""", """""") & """").Append(vbCrLf)
            Next
            IO.File.WriteAllText(pArquivo, sb.ToString())
        End Sub
    End Class
End Namespace
