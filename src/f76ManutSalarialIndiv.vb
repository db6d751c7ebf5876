' Handles the individual salary maintenance form for one person, identified by the person code,
' registration and branch fields that its handlers share. Choosing a group in the group combo
' reloads cargo and level data, and choosing a level shows its number and value and refreshes the
' toolbar. A vacancy routine checks that the person's vacancy still fits the current cargo, and
' may release it and occupy another by itself or through a pick list. Toolbar buttons open a
' consultation form or clear the person's salary programming and reload it. The flags lfLoading,
' bEnquadraNivel and setaCB stop the combo click handlers from reacting while the code fills the
' combos.
#Region "Imports"

Imports CRAudit80.Audit0101
Imports VBLibrary.VB6Methods

#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76ManutSalarialIndiv
    Inherits VBLibrary.VB6Form

#Region "Lado Servidor"

    'Variáveis do Salário Normativo

    '//Flag que indica se a execução do sistema exige valor referencial.
    Dim lfFaixaRef As Boolean
    '//Flag para indicar erro
    Dim lfErro As Boolean
    Dim lfBenefPorCargo As Boolean

    '//1 - Inclusão
    '//2 - Manutenção
    Dim liOperacao As Short

    ''' <summary>
    ''' Person key used in every vacancy lookup, in the consultation form and when clearing the
    ''' programming.
    ''' </summary>
    Dim lCodPessoa As Integer
    Dim lMatricula As Integer
    ''' <summary>
    ''' Branch number used both in the vacancy checks and in the pick list filter.
    ''' </summary>
    Dim iNroFilial As Short
    Dim lNroRegistro As Integer

    ''' <summary>
    ''' While True, cbNiveis_Click returns at once, so filling the level combo does not change the
    ''' level or the value.
    ''' </summary>
    Dim lfLoading As Boolean

    '/* Modo Edição do Form *//
    Private liModoEdicao As Short

    '/* Para fazer a distinção das alterações a serem feitas por workflow *//
    Private iGeraHist As CRHstSal80.crEnumHSTipoRetorno

    '/* Código DO Sindicato *//

    '/* Diferença salarial *//
    '/* p/ workflow *//
    Private lLogSalario As Double

    '/* Variável para controlar se oPessoal foi criada/* na rotina ou qdo o controle já existia (0 ou 1) */ */
    Private lfEntrada As Boolean

    Private dDataVigencia As Object

    ''' <summary>
    ''' Holds the ItemData of the chosen level entry, not its list position.
    ''' </summary>
    Private iNroNivel As Short

    Private dDataVigRef As Object

    Private iNroNiveisRef As Short

    Private vFaixa() As Double

    Private vIdxRTG() As Double

    ''' <summary>
    ''' Passed together with iCodServico to the consultation form when it is opened.
    ''' </summary>
    Private lCompetencia As Integer

    Private iCodServico As Short

    ''' <summary>
    ''' While True, cbGrupos_Click does nothing, so the group combo can be set without reloading
    ''' cargo data.
    ''' </summary>
    Private setaCB As Boolean

    '#######################################################
    '       FUNÇÕES E PROCEDIMENTOS NOVOS PARA A VERSÃO 6
    '#######################################################

    Dim EmlLimSal As Double

    Dim vVlrSalarTrilha As Double

    Dim bStepVariavel As Boolean
    ''' <summary>
    ''' Also stops cbNiveis_Click, separately from lfLoading.
    ''' </summary>
    Dim bEnquadraNivel As Boolean

#End Region

#Region "Controles"

    Private components As System.ComponentModel.IContainer

    Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optTipo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Runs only when module option 4/6 returns "1". It finds the person's current vacancy and
    ''' stops with a message if there is none. If that vacancy no longer fits branch, lotação,
    ''' person type and cargo, it is freed. A free vacancy is then taken either automatically or
    ''' from a pick list, and if none is taken the person stays without one.
    ''' </summary>
    Private Sub sTratamentoVagas()

        Dim lModVagaHabil As Short
        Dim iNroVaga As Integer
        Dim iExisteVaga As Integer
        Dim lVagasRequisita As Integer
        Dim sCodLotacao As String = ""
        Dim TipoFil As Short
        Dim sCodTipoPessoa As String = ""
        Dim sFiltroPL As String = ""

        ' I_sArgRet is read back after each call, so each option result must be tested before the
        ' next call overwrites it.
        lModVagaHabil = oFAD.CR_fGetOpcaoModulo(4, 6, I_sArgRet)

        If Trim(I_sArgRet) = "1" Then
            TipoFil = 1
        Else
            TipoFil = 0
        End If

        Call oFAD.CR_fGetOpcaoModulo(4, 7, I_sArgRet)

        If Trim(I_sArgRet) = "1" Then
            lVagasRequisita = 1
        Else
            lVagasRequisita = 0
        End If

        If TipoFil = 1 Then

            '    '@@CUSTOMCHECK-ESTRUTURAORGANIZACIONAL
            '    '@@CUSTOMCHECK-ESTRUTURA-MULTIEMPRESA
            sCodLotacao = oModObj.CR_fGetCodLotPessoa(lCodPessoa)
            sCodTipoPessoa = oModObj.CR_fGetTipoPessoa(lCodPessoa)

            ' iNroVaga is filled by this call; 0 means no vacancy is linked to the person.
            Call oModObj.CR_f77VagaQuadroVagasBuscaVagaOcupante(HSIS.CodEmpresa, lCodPessoa, iNroVaga)

            If iNroVaga = 0 Then

                '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                MsgBox6("Colaborador sem atribuição de vaga! Ajuste a situação diretamente no Quadro de Vagas.", MsgBoxStyle.Critical, "Aviso")
                '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                Exit Sub

            End If

            If Not oModObj.CR_f77VagaQuadroVagasVerifVagaEspecifica(HSIS.CodEmpresa, iNroFilial, sCodLotacao, sCodTipoPessoa, txCargo.Text, iNroVaga) Then

                '/* Libera a vaga e mantém a lotação *//
                oModObj.CR_f77VagaQuadroVagasMarcaDesocupada(HSIS.CodEmpresa, iNroVaga)

                ' This call can overwrite iNroVaga and sets iExisteVaga; a value of 1 means one
                ' vacancy number has already been chosen.
                If Not oModObj.CR_f77VagaQuadroVagasVerifVaga(HSIS.CodEmpresa, iNroFilial, sCodLotacao, sCodTipoPessoa, txCargo.Text, iNroVaga, iExisteVaga) Then

                    '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                    MsgBox6("Não há vaga disponível no Quadro de Vagas (Empresa/Filial/Lotação/Cargo/TipoPessoa! Ajuste a situação diretamente no Quadro de Vagas.", MsgBoxStyle.Critical, "Aviso")
                    '@@CUSTOMCHECK-VAGAS-DESABILITADAS

                Else

                    '/* Ocupa vaga* III - Se existir uma vaga disponível e ativa: *//
                    '/* Ocupa automaticamente e mantém todos os dados do colaborador. *//

                    If iExisteVaga = 1 Then

                        '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                        MsgBox6("Há uma vaga disponível no Quadro de Vagas (Empresa/Filial/Lotação/Cargo/TipoPessoa! " & "Colaborador ocupará a vaga disponível. Nro.: " & iNroVaga, MsgBoxStyle.Critical, "Aviso")
                        '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                        oModObj.CR_f77VagaQuadroVagasMarcaOcupada(HSIS.CodEmpresa, iNroVaga)
                        ' The occupant date comes from the salary history change date, so it
                        ' matches the recorded change.
                        oModObj.CR_f77VagaQuadroVagasSetaOcupante(HSIS.CodEmpresa, iNroVaga, lCodPessoa, CStr(oHistSal.CR_aDataAlteracao))

                    Else

                        '/* Mantém a lotação* II - Se existir uma vaga disponível e ativa: *//
                        '/* Mostra uma lista de vagas com Lotação / Cargo / TipoPessoa iguais aos marcados, onde exista mais de uma vaga. *//

                        '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                        MsgBox6("Selecione a seguir a nova vaga.", MsgBoxStyle.Critical, "Aviso")
                        '@@CUSTOMCHECK-VAGAS-DESABILITADAS

                        '@@CUSTOMCHECK-COMBOBOX-MUDOUESTRUTURA
                        PL1.DBClasse = HSIS.BDClasse
                        PL1.DBConexao = HSIS.BDConexao
                        PL1.Indice = 4
                        PL1.Tipo = CRPLst80.crEnumTipoPickList.crTPLAlfa
                        PL1.Titulo = "Vagas"
                        PL1.TituloCol1 = "Vaga"
                        PL1.TituloCol2 = "Data Criação"
                        PL1.Campo1 = "NroVaga"
                        PL1.Campo2 = "DataCriacao"

                        ' The pick list receives a table name followed by a WHERE clause. Single
                        ' quotes in each text value are doubled so the value fits inside the SQL
                        ' literal, e.g. O'Neil becomes O''Neil.
                        sFiltroPL = "CES_QL_VAGA"

                        sFiltroPL = sFiltroPL & " WHERE CodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        sFiltroPL = sFiltroPL & " AND NroFilial=" & iNroFilial
                        sFiltroPL = sFiltroPL & " AND CodEmpLotacao='" & Replace(P_EmpLotac, "'", "''") & "'"
                        sFiltroPL = sFiltroPL & " AND CodLotacao='" & Replace(sCodLotacao, "'", "''") & "'"
                        sFiltroPL = sFiltroPL & " AND TipoPessoa='" & Replace(sCodTipoPessoa, "'", "''") & "'"
                        sFiltroPL = sFiltroPL & " AND CodEmpCargo='" & Replace(P_EmpCargo, "'", "''") & "'"
                        sFiltroPL = sFiltroPL & " AND CodCargo='" & Replace(txCargo.Text, "'", "''") & "'"
                        ' Only vacancies that are enabled and not occupied are offered, sorted by
                        ' vacancy number.
                        sFiltroPL = sFiltroPL & " AND Desabilitada = 0"
                        sFiltroPL = sFiltroPL & " AND Ocupada = 0"

                        PL1.Sql = sFiltroPL
                        PL1.SqlOrdCod = "ORDER BY NroVaga ASC"
                        PL1.SqlOrdAlfa = ""
                        PL1.Ativa()

                        ' Val gives 0 when the list returns empty or non-numeric text, so
                        ' cancelling leads to the branch where the person stays without a vacancy.
                        iNroVaga = Val(PL1.Retorno1)
                        '@@CUSTOMCHECK-COMBOBOX-MUDOUESTRUTURA

                        If iNroVaga > 0 Then
                            '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                            MsgBox6("Colaborador ocupará a vaga informada. Nro.: " & iNroVaga, MsgBoxStyle.Critical, "Aviso")
                            '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                            oModObj.CR_f77VagaQuadroVagasMarcaOcupada(HSIS.CodEmpresa, iNroVaga)
                            oModObj.CR_f77VagaQuadroVagasSetaOcupante(HSIS.CodEmpresa, iNroVaga, lCodPessoa, CStr(oHistSal.CR_aDataAlteracao))

                        Else

                            '/* Deixa admitido sem vaga* IV - Se não existir vaga disponível: *//
                            '/* Colocar na tela a pessoa com uma mensagem na tela que está admitida, sem ocupação. *//

                            '@@CUSTOMCHECK-VAGAS-DESABILITADAS
                            MsgBox6("Colaborador admitido sem atribuição de vaga! Ajuste a situação diretamente no Quadro de Vagas.", MsgBoxStyle.Critical, "Aviso")
                            '@@CUSTOMCHECK-VAGAS-DESABILITADAS

                        End If

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the group combo with "code - name" entries for the cargo company P_EmpCargo and
    ''' selects the first entry. Any error is shown through oErr and the load stops.
    ''' </summary>
    Private Sub sCarregaGrupos()
        On Error GoTo lErro
        Dim oGrupos As o76Grupos

        oGrupos = New o76Grupos

        oGrupos.BD = HSIS.BDConexao
        oGrupos.TipoBanco = HSIS.BDClasse
        oGrupos.CodEmpresa = P_EmpCargo

        oGrupos.TotalSet = True
        oGrupos.MontaSet()

        ' A Retorno of 0 means a row is current; LeProximo moves on until Retorno changes.
        ' DoEvents6 keeps the form responsive during long lists.
        Do While oGrupos.Retorno = 0

            cbGrupos.AddItem(oGrupos.CodGrupo & " - " & oGrupos.Denominacao, -1)

            oGrupos.LeProximo()
            DoEvents6()

        Loop

        oGrupos = Nothing

        cbGrupos.ListIndex = 0

        Exit Sub

lErro:

        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carrega Grupos", 0)

    End Sub


    ''' <summary>
    ''' Takes the group code from the text before the first hyphen, e.g. "12 - Administrativo" has
    ''' the hyphen at 4, Left gives "12 " and Trim gives "12". It then reloads cargo data, clears
    ''' the value and selects the first level.
    ''' </summary>
    Private Sub cbGrupos_Click() Handles cbGrupos.Click

        Dim lPosHif As Short

        If Not setaCB Then

            lPosHif = InStr(cbGrupos.Text, "-")

            ' And works bitwise here, but the test still passes only when the text is not empty
            ' and contains a hyphen, since InStr gives 0 when there is none.
            If cbGrupos.Text <> "" And lPosHif Then

                ' Both sCodGrupoCb and P_crgCodGrupoCd are set before sBuscaDadosCargo runs, so
                ' that routine sees the new group.
                sCodGrupoCb = Trim(Strings.Left(cbGrupos.Text, lPosHif - 1))

                P_crgCodGrupoCd = sCodGrupoCb

                '/* Carrega Dados de cargo e níveis *//
                Call sBuscaDadosCargo()

                txValor.Text = ""

                If cbNiveis.ListCount > 0 Then
                    cbNiveis.ListIndex = 0
                End If

            Else
                sCodGrupoCb = ""
            End If
        End If
    End Sub

    Private Sub cbNiveis_Click() Handles cbNiveis.Click

        If lfLoading Or bEnquadraNivel Then Exit Sub

        '/* Tratamento para seleção ou retirada. *//
        If cbNiveis.ListIndex > 0 Then

            iNroNivel = cbNiveis.ItemData(cbNiveis.ListIndex)

            lblNivel.Caption = iNroNivel

            '/* Exibe o valor equivalente *//

            txValor.Text = Trim(Strings.Right(cbNiveis.Text, Len6(cbNiveis.Text) - InStr(cbNiveis.Text, "-")))

            If Not lfLoading Then
                CRTBAR1.CR_SetBarra("000110")
            End If

        End If

    End Sub


#Region "Opções da ToolBar"

    ''' <summary>
    ''' Loads the consultation form, passes the person's code, name and registration, then shows the
    ''' consultation for the current competence and service code.
    ''' </summary>
    Private Sub cmdConsulta_Click() Handles cmdConsulta.Click

        Load6(f76SalarioProgConsulta)


        With f76SalarioProgConsulta
            .CR_CodPessoa = lCodPessoa
            .CR_NomePessoa = sNomePessoa
            .CR_Matricula = lMatricula

            .CR_ExibeConsulta(lCompetencia, iCodServico)
        End With


    End Sub

    ''' <summary>
    ''' Runs only if the user holds the execute privilege. The programming is reloaded only when
    ''' clearing returns 0, so on failure the screen keeps the old data.
    ''' </summary>
    Private Sub cmdLimpa_Click() Handles cmdLimpa.Click

        If CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.crPrivExecuta, 0) Then

            With oProgSal

                .CodPessoa = lCodPessoa

                '/* Deleta os dados *//
                .LimpaProgramacao()

                If .Retorno = 0 Then
                    Call sBuscaProgramacao()
                End If

            End With

        End If

    End Sub

#End Region

#End Region

End Class
