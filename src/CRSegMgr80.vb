' The suite's security manager: privileges of a user per resource of a module.
Namespace Global.CRSegMgr80

    ' Positions of the privilege string (one character per privilege, "1"/"S" = granted).
    ' Several names of one privilege are aliases of one value.
    Public Enum crEnumPrivilegios As Short
        ''' <summary>
        ''' Aliases share a value, so a check written with PRIV_EXCL reads the same position as
        ''' crPrivExcluir (3). crPrivExecuta and enumComplementar are both 6.
        ''' </summary>
        crPrivConsulta = 1
        crPrivIncluir = 2
        CR_PRIV_INCLUI = 2
        e2priPodeIncluir = 2
        crAlterar = 2
        e2PrivPodeEditar = 2
        crPRIVEDICAO = 2
        PRIV_INCL = 2
        CR_ALTERA = 2
        CRPriIncluir = 2
        CRI_Alt = 2
        PRIV_INCLUI = 2
        privInclusao = 2
        privInclui = 2
        prInclui = 2
        crpPrivInclui = 2
        priv_Gravar = 2
        crPrvCadastro = 2
        crPrivInclusao = 2
        crPrivEditar = 2
        crPrivAltera = 2
        crPodeIncluirRegistro = 2
        crPrivExcluir = 3
        priv_Excluir = 3
        privExclusao = 3
        privExclui = 3
        prExclui = 3
        e3priPodeExcluir = 3
        e3PrivPodeExcluir = 3
        crpPrivExclui = 3
        crPRIVEXCLUSAO = 3
        PRIV_EXCLUI = 3
        PRIV_EXCL = 3
        CR_PRIV_EXCLUI = 3
        CR_PRIV_DELETA = 3
        CRPriExcluir = 3
        crExcluir = 3
        crPrivImprimir = 4
        priv_Imprimir = 4
        prImprime = 4
        e4priPodeImpressao = 4
        e4PrivPodeImprimir = 4
        crpPrivRelatorio = 4
        crPRIVIMPRESSAO = 4
        PRIV_RELATORIO = 4
        PRIV_LIST = 4
        CR_PRIV_IMPRESSAO = 4
        CR_PRIV_IMPRIME = 4
        CRPriImprimir = 4
        crImprimir = 4
        crPrivSelecionar = 5
        crPrivExecuta = 6
        enumComplementar = 6
    End Enum

    Public Enum crEnumModoBusca As Short
        ' the user's individual privileges, resource by resource
        crBsNivel = 0
    End Enum

    ' Resources of module NroModulo with the individual privilege user CodUsuario holds on each
    ' (table CR_RECURSO_USUARIO). Retorno: 0 = a resource is current, 1 = no more, 2 = error.
    Public Class RecursoSistema
        ''' <summary>
        ''' NroModulo and CodUsuario must be set before BuscaRecurso, since they are the query's two
        ''' filters.
        ''' </summary>
        Public NroModulo As Short
        Public CodUsuario As String = ""
        Public CustomID As String = ""
        ''' <summary>
        ''' The initial value is 1, so reading Retorno before any search reports no more resources.
        ''' </summary>
        Private mRetorno As Short = 1
        Private mItemID As String = ""
        Private mPrivilegio As String = ""
        ''' <summary>
        ''' The recordset stays open between calls and serves as the cursor that BuscaProximo
        ''' advances.
        ''' </summary>
        Private mSet As ADODB.Recordset

        Public ReadOnly Property Retorno() As Short
            Get
                Return mRetorno
            End Get
        End Property
        Public ReadOnly Property ItemID() As String
            Get
                Return mItemID
            End Get
        End Property
        Public ReadOnly Property PrivilegioIndividual() As String
            Get
                Return mPrivilegio
            End Get
        End Property

        Public Sub BuscaRecurso(ByVal pModo As crEnumModoBusca)
            Try
                ' The user code is matched in upper case, and & "" turns a Nothing code into "".
                ' Sorting by recurso makes BuscaProximo walk the resources in ascending order.
                mSet = CR77Lib.CRL_Consulta("SELECT recurso, privilegio FROM CR_RECURSO_USUARIO WHERE modulo = ? AND usrCodigo = ? ORDER BY recurso",
                                            CInt(NroModulo), UCase(CodUsuario & ""))
                ' LeAtual sets Retorno to 0 on the first row, or to 1 when the user has no rows
                ' for the module.
                LeAtual()
            Catch ex As Exception
                ' A failed query reports 2 and shows the error through CR77Lib.oErr.
                mRetorno = 2
                CR77Lib.oErr.CR_ExibeErros(Err.Number, ex.Message, 16, "RecursoSistema.BuscaRecurso", 0)
            End Try
        End Sub

        Public Sub BuscaProximo(ByVal pModo As crEnumModoBusca)
            ' Before any search, or once the end is reached, the call only reports 1 without
            ' moving the cursor.
            If mSet Is Nothing OrElse mSet.EOF Then
                mRetorno = 1
                Exit Sub
            End If
            ' Moving past the last row leaves EOF set, and LeAtual then reports 1, so a loop runs
            ' while Retorno = 0.
            mSet.MoveNext()
            LeAtual()
        End Sub

        Private Sub LeAtual()
            If mSet.EOF Then
                mRetorno = 1
                mItemID = ""
                mPrivilegio = ""
            Else
                mRetorno = 0
                ' The resource id is trimmed, but the privilege string is kept as stored, so its
                ' character positions match crEnumPrivilegios.
                mItemID = Trim(mSet.Fields("recurso").Value & "")
                mPrivilegio = mSet.Fields("privilegio").Value & ""
            End If
        End Sub
    End Class

End Namespace
