' Stand-in for the suite's e-mail sender (outside program: the mail server). No mail server can be
' reached here, so the notice is left for its addressee in the program's e-mail notice queue
' (EML_CONTROLE_AVISO through o77EmlControleAviso), pending (Situacao 0).
Namespace Global.CR77Email

    Public Module CR77EmailEnvio

        ''' <summary>
        ''' Sends notice type pTipoAviso to person pCodPessoa (0: nobody found, nothing is sent),
        ''' from the user signed in; pComplemento, when not 0, is added to the text.
        ''' </summary>
        Public Sub CR_s77EnviaEmail(ByVal pForm As Object, ByVal pCodPessoa As Integer, ByVal pComplemento As Integer, ByVal pTipoAviso As Short)
            If pCodPessoa = 0 Then Exit Sub
            Dim oAviso As New Global.PelmeRa.o77EmlControleAviso
            With oAviso
                .BDConexao = CR77LibLogin.HSIS.BDConexao
                .BDClasse = CR77LibLogin.HSIS.BDClasse
                .CodPessoa = pCodPessoa
                .CodUsuario = CR77LibLogin.HSIS.UsrNome
                .TipoAviso = pTipoAviso
                .TextoMens = "Aviso " & pTipoAviso & If(pComplemento <> 0, "/" & pComplemento, "") & " de " & CR77LibLogin.HSIS.UsrNome
                .Situacao = 0
                .Salva(1)
            End With
        End Sub

    End Module

End Namespace
