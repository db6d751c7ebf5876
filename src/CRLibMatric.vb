' CRLibMatric: settings of the suite's employee selector (MATRIC) and CR_fStartMATRIC, which applies them,
' with the session's connection and company, to a CRMATR.
Namespace Global

    Public Module CRLibMatric

        ''' <summary>What the next CR_fStartMATRIC gives the selector.</summary>
        Public Class CR_MATRIC
            Public Situacao As CRSelMat80.crEnumUltimaSituacao
            Public Pessoa As CRSelMat80.crEnumTipoPessoa
            Public Cadastro As CRSelMat80.crEnumTipoCadastro
            Public PermiteSelecao As Boolean
            Public Candidato As Short
            Public TituloQuadro As String = ""
        End Class

        Public MATRIC As New CR_MATRIC

        ''' <summary>Applies MATRIC and the session (connection, company) to the selector and clears it.</summary>
        Public Function CR_fStartMATRIC(ByVal ctl As CRSelMat80.CRMATR) As Boolean
            If ctl Is Nothing Then Return False
            Dim oConexao As ADODB.Connection = CR77LibLogin.HSIS.BDConexao
            If oConexao Is Nothing OrElse oConexao.State = 0 Then Return False
            With ctl
                .oConexao = oConexao
                .sCodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                .iSituacao = MATRIC.Situacao
                .iPessoa = MATRIC.Pessoa
                .iCadastro = MATRIC.Cadastro
                .iCandidato = MATRIC.Candidato
                .sConfigura(MATRIC.TituloQuadro, MATRIC.PermiteSelecao)
                .CR_Reset()
            End With
            Return True
        End Function

    End Module

End Namespace
