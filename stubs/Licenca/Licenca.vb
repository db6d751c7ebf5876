' Stand-in for the maker's licence server (outside host). It cannot be reached from here, so it
' refuses every request (module licence, crypto key, customer key) and says why.
Namespace Global.ServidorLicenca

    Public Module Licenca

        Public Function Consulta(ByVal pPedido As String, ByRef pMotivo As String) As Boolean
            pMotivo = "Licença recusada: o servidor de licenças não está disponível (" & pPedido & ")."
            Return False
        End Function

    End Module

End Namespace
