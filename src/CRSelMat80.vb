' CRSelMat80: the suite's employee selector (CRMATR). Typing a matrícula and Enter looks the person up in
' MATRICULA_EXTERNA/PESSOA_PESS of the company; "..." lists the people to pick from. The person found is given in
' the CR_o* properties and announced by Resposta(True); a matrícula not found gives Resposta(False).
Namespace Global.CRSelMat80

    ''' <summary>
    ''' CRI_OsDois (1) is one of the two settings that make fFiltro add the situation condition.
    ''' </summary>
    Public Enum crEnumUltimaSituacao
        crTodas = 0
        e0ultsit_Todas = 0
        SIT_ALL = 0
        CRI_OsDois = 1
    End Enum

    Public Enum crEnumTipoPessoa
        e0Pessoa_Todas = 0
        crTodos = 0
        CRRESSELPESTodos = 0
        crFuncionario = 1
        CRI_Funcionarios = 1
        PES_FISICA = 1
    End Enum

    ''' <summary>
    ''' CRI_Ativos (1) adds the same situation condition in fFiltro as CRI_OsDois.
    ''' </summary>
    Public Enum crEnumTipoCadastro
        e0SoColaborador = 0
        crTodos = 0
        crCadastroTodos = 0
        crMatriculaPessoa = 0
        CRI_Ativos = 1
        CAD_MOV = 1
    End Enum

    ''' <summary>Bare names the screens use for the selector's settings.</summary>
    Public Module crSelMatNomes
        ''' <summary>
        ''' These bare names resolve to enum values: crPFFUN 0, crTipoFisica 1 and crTodas 0.
        ''' </summary>
        Public Const crPFFUN As crEnumTipoCadastro = crEnumTipoCadastro.e0SoColaborador
        Public Const crTipoFisica As crEnumTipoPessoa = crEnumTipoPessoa.PES_FISICA
        Public Const crTodas As crEnumUltimaSituacao = crEnumUltimaSituacao.crTodas
    End Module

    ''' <summary>
    ''' oConexao, sCodEmpresa, iCandidato and the filter settings must be set before any lookup.
    ''' Typing, CR_SetPessoa and a pick in PLPessoas all end in sBusca, which fills the CR_o*
    ''' properties and raises Resposta.
    ''' </summary>
    Public Class CRMATR
        Inherits VBLibrary.VB6UserControl

        Public Event Resposta(ByVal Status As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)

        Private ReadOnly frQuadro As New GroupBox
        Private ReadOnly lbMatricula As New Label
        Friend ReadOnly txMatricula As New TextBox
        Private ReadOnly cmdLista As New Button
        Private ReadOnly lbNome As New Label
        ''' <summary>
        ''' WithEvents lets the Handles clauses below bind Change and TrapError. The same PL serves
        ''' every list, and its Ativa blanks the query settings, so cmdLista_Click sets them on
        ''' every click.
        ''' </summary>
        Private WithEvents PLPessoas As New CRPLst80.PL

        ' Settings given by CRLibMatric.CR_fStartMATRIC.
        Friend oConexao As ADODB.Connection
        Friend sCodEmpresa As String = ""
        Friend iSituacao As crEnumUltimaSituacao
        Friend iPessoa As crEnumTipoPessoa
        Friend iCadastro As crEnumTipoCadastro
        ''' <summary>
        ''' This is sent as the second query parameter, the mteCandidato value.
        ''' </summary>
        Friend iCandidato As Short

        Public Property CR_oCodPessoa As Integer
        Public Property CR_oNroFilial As Short
        Public Property CR_oMatricula As Integer
        Public Property CR_oNomePessoa As String = ""
        Public Property CR_oCodAgrupMatr As String = ""
        Public Property CR_oUltimaSituacao As String = ""

        Public Sub New()
            frQuadro.Text = "Colaborador"
            frQuadro.Dock = DockStyle.Fill
            lbMatricula.Text = "Matrícula:"
            lbMatricula.SetBounds(10, 22, 60, 18)
            txMatricula.SetBounds(72, 19, 90, 20)
            cmdLista.Text = "..."
            cmdLista.SetBounds(166, 18, 26, 22)
            ' The "..." button stays hidden until sConfigura allows the list.
            cmdLista.Visible = False
            lbNome.SetBounds(200, 22, 480, 18)
            lbNome.AutoSize = False
            frQuadro.Controls.AddRange(New Control() {lbMatricula, txMatricula, cmdLista, lbNome})
            Controls.Add(frQuadro)
            AddHandler txMatricula.KeyPress, AddressOf txMatricula_KeyPress
            AddHandler cmdLista.Click, AddressOf cmdLista_Click
        End Sub

        ''' <summary>Title of the frame and whether the "..." list of people is offered.</summary>
        Friend Sub sConfigura(ByVal sTitulo As String, ByVal fPermiteSelecao As Boolean)
            If sTitulo <> "" Then frQuadro.Text = sTitulo
            cmdLista.Visible = fPermiteSelecao
        End Sub

        ''' <summary>True locks the matrícula (the person shown cannot be changed).</summary>
        Public Property CR_iBloqueado As Boolean
            Get
                ' The lock state is read back from the text box, so it always agrees with what the
                ' user can edit.
                Return Not txMatricula.Enabled
            End Get
            Set(ByVal value As Boolean)
                txMatricula.Enabled = Not value
                cmdLista.Enabled = Not value
            End Set
        End Property

        ''' <summary>Puts the cursor in the matrícula field.</summary>
        Public Shadows Sub SetFocus()
            ' Shadows hides the base SetFocus so focus goes to the matrícula box instead.
            txMatricula.Focus()
        End Sub

        ''' <summary>Clears the person shown.</summary>
        Public Sub CR_Reset()
            txMatricula.Text = ""
            lbNome.Text = ""
            ' Clearing raises no event; callers that need Resposta raise it themselves, as the
            ' Enter handler does.
            CR_oCodPessoa = 0 : CR_oNroFilial = 0 : CR_oMatricula = 0
            CR_oNomePessoa = "" : CR_oCodAgrupMatr = "" : CR_oUltimaSituacao = ""
        End Sub

        ''' <summary>Shows the person with this code, as if the matrícula had been typed.</summary>
        Public Sub CR_SetPessoa(ByVal CodPessoa As Integer)
            ' The person code goes in as text through a varchar parameter, and Resposta is raised
            ' as for a typed matrícula.
            sBusca("M.mteCodPessoa = ?", CStr(CodPessoa))
        End Sub

        Private Sub txMatricula_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            ' Only Enter triggers a lookup, and Handled stops the key from reaching the text box.
            If e.KeyChar = ChrW(13) Then
                e.Handled = True
                ' Enter on a blank box clears the person and reports False.
                If Trim(txMatricula.Text) = "" Then
                    CR_Reset()
                    RaiseEvent Resposta(False)
                Else
                    sBusca("M.mteNroMatrExterno = ?", Trim(txMatricula.Text))
                End If
            End If
        End Sub

        Private Function fFiltro() As String
            ' The two ? marks here come first, company then candidate, and both sBusca and the
            ' list's Parametros supply them in that order.
            fFiltro = " WHERE M.mteCodEmpresa = ? AND M.mteCandidato = ?"
            ' Either setting adds the mteUltSituacao condition, and rows where it is NULL are
            ' still kept.
            If iSituacao = crEnumUltimaSituacao.CRI_OsDois OrElse iCadastro = crEnumTipoCadastro.CRI_Ativos Then
                fFiltro &= " AND (M.mteUltSituacao IS NULL OR M.mteUltSituacao <> '3')"
            End If
        End Function

        Private Const SqlPessoa As String = "SELECT M.mteCodPessoa, M.mteNroFilial, M.mteNroMatrExterno, M.mteCodAgrupMatr, " &
            "M.mteUltSituacao, COALESCE(P.pesNomeExtenso, M.mteNomeExtenso) FROM MATRICULA_EXTERNA M " &
            "LEFT JOIN PESSOA_PESS P ON P.pesCodPessoa = M.mteCodPessoa"

        Private Sub sBusca(ByVal sCondicao As String, ByVal sValor As String)
            Try
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = oConexao
                ' The caller's condition follows the filter, so its ? is bound as the third
                ' parameter.
                cmd.CommandText = SqlPessoa & fFiltro() & " AND " & sCondicao
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 20, sCodEmpresa))
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, iCandidato))
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 20, sValor))
                Dim rs As ADODB.Recordset = cmd.Execute()
                If rs.EOF Then
                    rs.Close()
                    ' The typed text survives CR_Reset so the user still sees what was not found.
                    Dim sTexto As String = txMatricula.Text
                    CR_Reset()
                    txMatricula.Text = sTexto
                    lbNome.Text = "Matrícula não encontrada"
                    RaiseEvent Resposta(False)
                    Exit Sub
                End If
                CR_oCodPessoa = CInt(rs.Fields(0).Value)
                ' A NULL branch or matrícula becomes 0, and NULL text fields become "".
                CR_oNroFilial = CShort(fTexto(rs.Fields(1).Value, "0"))
                CR_oMatricula = CInt(fTexto(rs.Fields(2).Value, "0"))
                CR_oCodAgrupMatr = fTexto(rs.Fields(3).Value, "")
                CR_oUltimaSituacao = fTexto(rs.Fields(4).Value, "")
                ' The COALESCE in SqlPessoa gives the PESSOA_PESS name when there is one,
                ' otherwise the name kept in MATRICULA_EXTERNA.
                CR_oNomePessoa = fTexto(rs.Fields(5).Value, "")
                rs.Close()
                ' The box is rewritten from the integer, so typed "0042" is shown as 42.
                txMatricula.Text = CStr(CR_oMatricula)
                lbNome.Text = CR_oNomePessoa
                RaiseEvent Resposta(True)
            Catch ex As Exception
                ' Errors are reported as occurring in "CRMATR" with Tipo 1.
                RaiseEvent Erro(If(Err.Number <> 0, Err.Number, 5), ex.Message, "CRMATR", 1)
            End Try
        End Sub

        Private Shared Function fTexto(ByVal v As Object, ByVal sNulo As String) As String
            ' Both DBNull and Nothing give the default text.
            Return If(IsDBNull(v) OrElse v Is Nothing, sNulo, CStr(v))
        End Function

        ''' <summary>Lists the company's people by matrícula or name; the one picked is looked up.</summary>
        Private Sub cmdLista_Click(ByVal sender As Object, ByVal e As EventArgs)
            With PLPessoas
                .DBConexao = oConexao
                .Titulo = frQuadro.Text
                .Campo1 = "M.mteNroMatrExterno"
                .Campo2 = "COALESCE(P.pesNomeExtenso, M.mteNomeExtenso)"
                .Campo3 = ""
                .Campo4 = ""
                .TituloCol1 = "Matrícula"
                .TituloCol2 = "Nome"
                ' The list uses the same join and filter as SqlPessoa, so every row it offers can
                ' be found again by sBusca.
                .Sql = "MATRICULA_EXTERNA M LEFT JOIN PESSOA_PESS P ON P.pesCodPessoa = M.mteCodPessoa" & fFiltro()
                ' These values fill the filter's two ? marks in order; the PL binds them as
                ' varchar.
                .Parametros = New Object() {sCodEmpresa, CInt(iCandidato)}
                .SqlOrdCod = "ORDER BY M.mteNroMatrExterno"
                ' ORDER BY 2 sorts on the second selected column, the name.
                .SqlOrdAlfa = "ORDER BY 2"
                .Ativa()
            End With
        End Sub

        Private Sub PLPessoas_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PLPessoas.Change
            ' Only a pick triggers a lookup. Retorno1 is the matrícula text from the first column,
            ' and the second search fills every CR_o* property.
            If Status Then sBusca("M.mteNroMatrExterno = ?", PLPessoas.Retorno1)
        End Sub

        Private Sub PLPessoas_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PLPessoas.TrapError
            ' PL errors are passed on with the arguments rearranged into Erro's order.
            RaiseEvent Erro(CodErro, Descricao, OndeOcorreu, Tipo)
        End Sub

    End Class
End Namespace
