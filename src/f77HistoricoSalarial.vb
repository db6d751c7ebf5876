' Loads a person's salary history into two flex grids, clears either of two entry sections, and
' sets up a shared pick list for each lookup button. Each grid fill uses lCodPessoa as the key,
' asks a history object to build its record set, then walks it until Retorno becomes nonzero,
' writing one grid row per record. The lookup buttons all reuse the PL1 pick list: cmdPlst_Click
' sets its title, columns, table and ordering from the button index and then opens it. Errors go
' through oErr, which decides whether execution resumes.
Option Strict Off
Option Explicit On
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77HistoricoSalarial
	Inherits VBLibrary.VB6Form
	
	Dim lfLoading As Boolean

    Dim liModoEdicao As Short

    Dim lMatricula As Integer
    ''' <summary>
    ''' Person key given to both history objects; it must be set before sMostraGridGR or
    ''' sMostraGridRC runs, or they query for whatever value it holds.
    ''' </summary>
    Dim lCodPessoa As Integer
	Dim iNroFilial As Short
	
    Dim IdDataAltOriginal As Boolean

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Lookup buttons whose Index picks the pick-list setup in cmdPlst_Click.
    ''' </summary>
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

    ''' <summary>
    ''' Fills grGrade with one row per history record, showing date, change type and condition.
    ''' </summary>
    Private Sub sMostraGridGR()
        On Error GoTo Err_sMostraGridGR
        Dim i As Short
        Dim iTmp As Short

        ' The wait cursor is put back on both the normal exit and the error path.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.grGrade.Enabled = True

        ' Clears the grid first so rows from a previously shown person do not stay below the new
        ' ones.
        CR_sLimpaGrid(grGrade)

        '=************************************
        '=Montando o Grid de Histórico Salarial
        '=************************************

        With oHistGrad
            .CodPessoa = lCodPessoa
            .TotalSet = True
            ' Builds the record set for the key set above; the loop below depends on Retorno being
            ' 0 while a current record exists.
            .MontaSet()

            ' Data starts at row 1, leaving row 0 for the headings.
            i = 1
            While .Retorno = 0
                grGrade.Row = i
                grGrade.Col = 0
                ' Alignment is set again on every row with the same value, so the result matches
                ' setting it once.
                grGrade.set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                grGrade.Text = VBLibrary.VB6Methods.Format6(.DataAlteracao, "dd/mm/yyyy", 0, 0)

                grGrade.Col = 1
                grGrade.set_ColAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                grGrade.Text = .TipoAlteracao

                grGrade.Col = 2
                grGrade.set_ColAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                grGrade.Text = .Condicao

                i = i + 1
                ' The grid grows one row ahead of the data. For example, with Rows = 2, writing
                ' row 1 makes i = 2, which exceeds 1, so Rows becomes 3. After the last record,
                ' one empty row always remains at index i.
                If i > grGrade.Rows - 1 Then
                    grGrade.Rows = i + 1
                End If
                ' Advances to the next record and updates Retorno; without it the loop would never
                ' end.
                .LeProximo()
            End While

        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
        '=*************************
        '=Tratamento de erros
        '=*************************
Err_sMostraGridGR:
        ' A result of 5 resumes at the statement after the failing one; any other result restores
        ' the cursor and leaves the grid partly filled.
        iTmp = oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Exibição da Tela")

        If iTmp = 5 Then Resume Next

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills grRem the same way as sMostraGridGR, but from oHistComp, with four columns: date,
    ''' change type, denomination and value.
    ''' </summary>
    Private Sub sMostraGridRC()
        On Error GoTo Err_sMostraGridRC
        Dim i As Short
        Dim iTmp As Short

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.grRem.Enabled = True

        CR_sLimpaGrid(grRem)

        '=************************************
        '=Montando o Grid de Histórico Salarial
        '=************************************

        With oHistComp
            .CodPessoa = lCodPessoa
            .TotalSet = True
            .MontaSet()

            i = 1
            While .Retorno = 0
                grRem.Row = i
                grRem.Col = 0
                ' Unlike the other grid, the date column here is left-aligned.
                grRem.set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter)
                grRem.Text = VBLibrary.VB6Methods.Format6(.DataAlteracao, "dd/mm/yyyy", 0, 0)

                grRem.Col = 1
                grRem.set_ColAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                grRem.Text = .TipoAlteracao

                grRem.Col = 2
                grRem.set_ColAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                grRem.Text = .Denominacao

                grRem.Col = 3
                grRem.set_ColAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter)
                ' Shows two decimals with thousands grouping, so 1234.5 appears as 1,234.50 under
                ' a culture that groups with commas.
                grRem.Text = Format(.Valor, "#,##0.00")

                i = i + 1
                If i > grRem.Rows - 1 Then
                    grRem.Rows = i + 1
                End If
                .LeProximo()
            End While

        End With

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub
        '=*************************
        '=Tratamento de erros
        '=*************************
Err_sMostraGridRC:
        ' Same recovery rule as the other grid: 5 resumes at the next statement, anything else
        ' stops the fill.
        iTmp = oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Exibição da Tela")

        If iTmp = 5 Then Resume Next

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
	
	''' <summary>
	''' pQual 0 clears the first entry section; any other value clears the HG section. Both branches
	''' re-enable the key fields so a new record can be typed.
	''' </summary>
	Private Sub sLimpaTela(ByVal pQual As Short)
		
		'=************************************
		'=Campos da tela de Historico Salarial
		'=************************************
		
		
        If pQual = 0 Then
            Me.txeData.Enabled = True
            Me.txMotivoAlter.Enabled = True
            Me.txMotivoAlter.Text = ""
            Me.lblHSMotivo.Caption = ""
            Me.txeData.Text = ""
            Me.txCodCargo.Text = ""
            Me.txCodGrupo.Text = ""
            Me.txClasse.Text = ""
            Me.txNroNivel.Text = ""
            Me.txCodTabela.Text = ""
            Me.txValor.Text = ""
            Me.txVarPercentual.Text = ""
            Me.txCodEmpresa.Text = ""
            Me.txNroFilial.Text = ""
            Me.txNroMatric.Text = ""
            Me.txNroRegistro.Text = ""
        Else
            Me.txeHGData.Enabled = True
            Me.txHGCodMotivo.Enabled = True
            Me.txHGCodGratif.Enabled = True
            Me.txHGCodTab.Enabled = True

            Me.lblHGMotivo.Caption = ""
            Me.txeHGData.Text = ""
            Me.txHGCodTab.Text = ""
            Me.txHGDataVigencia.Text = ""
            Me.txHGCodGratif.Text = ""
            Me.txHGDenomGratif.Text = ""
            Me.txHGValor.Text = ""
            Me.txHGVarPercentual.Text = ""
            Me.txHGCodMotivo.Text = ""

            Me.txHGCodEmpresa.Text = ""
            Me.txHGNroFilial.Text = ""
            Me.txHGNroMatricula.Text = ""
            Me.txHGNroRegistro.Text = ""
        End If
		
	End Sub
	
    ''' <summary>
    ''' Errors are ignored, so a failing property assignment is skipped and Ativa still runs with
    ''' whatever was set.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)
        On Error Resume Next

        Dim sSql As String

        sSql = ""
        ' Type and Indice are set before the Select, so cases that do not set Tipo still get an
        ' SQL pick list. Indice tells later handling which button opened it.
        PL1.Tipo = CRPLst80.crEnumTipoPickList.cSQL
        PL1.Indice = Index

        Select Case Index

            ' Buttons 0 and 9 share the same reason-code list, one for each entry section.
            Case 0, 9
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cSQL
                PL1.Titulo = "Motivos Alteração Salarial"
                PL1.Sql = "HSTSALAR"

            Case 1
                PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                sSql = "CES_CARGO WHERE CodEmpresa='" & P_EmpCargo & "' AND Habilitado=0"
                PL1.Sql = sSql
                ' When cargo codes are numeric, the code ordering converts them to numbers per
                ' database class: 0 uses Val, 1 uses TO_NUMBER, 2 to 4 use Cast, and any other
                ' class uses TO_NUMBER.
                If oModObj.CR_f76CodCargoNumerico() Then
                    ' codigo de cargo é numérico
                    If HSIS.BDClasse = 0 Then
                        ' banco de dados access
                        PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 1 Then
                        ' banco de dados oracle
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then
                        ' banco de dados SQLServer, ODBC e Informix
                        PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                    Else
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    End If
                Else
                    ' Plain text ordering, where "10" sorts before "9".
                    PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
                End If

                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"

            Case 2
                PL1.Titulo = "Grupos de Atividades"
                PL1.Campo1 = "CodGrupo"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CES_GRUPO_ATIVIDADE WHERE CodEmpresa='" & P_EmpCargo & "'"
                PL1.SqlOrdCod = " ORDER BY CodGrupo ASC"
                PL1.SqlOrdAlfa = " ORDER BY Denominacao ASC"

            Case 3
                PL1.Titulo = "Tabelas Salariais"
                PL1.Campo1 = "TH.CodTabela"
                PL1.Campo2 = "TH.Denominacao"
                PL1.Campo3 = "TV.DataVigencia"
                PL1.TituloCol3 = "Vigência"
                sSql = "CES_TABSAL_HEADER TH, CES_TABSAL_VIGENCIA TV"
                sSql = sSql & " WHERE TH.CodEmpresa=TV.CodEmpresa"
                sSql = sSql & " AND TH.CodGrupo=TV.CodGrupo "
                sSql = sSql & " AND TH.CodTabela=TV.CodTabela"
                sSql = sSql & " AND TH.CodEmpresa='" & P_EmpCargo & "'"
                ' Doubling single quotes keeps typed text inside the SQL literal: O'X becomes
                ' O''X.
                sSql = sSql & " AND TH.CodGrupo='" & Replace(Me.txCodGrupo.Text, "'", "''") & "'"
                PL1.Sql = sSql
                PL1.SqlOrdCod = " ORDER BY TH.CodTabela ASC"
                PL1.SqlOrdAlfa = " ORDER BY TH.Denominacao ASC"

            Case 4, 10
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cSQL
                PL1.Titulo = "Empresas"
                PL1.Campo1 = "empCodEmpresa"
                PL1.Campo2 = "empRazaoSocial"
                PL1.Sql = "EMPRESA"
                PL1.SqlOrdCod = "ORDER BY empCodEmpresa ASC"
                PL1.SqlOrdAlfa = "ORDER BY empRazaoSocial ASC"

            Case 5, 11
                PL1.Tipo = CRPLst80.crEnumTipoPickList.cSQL
                PL1.Titulo = "Filiais"
                PL1.Campo1 = "filNroFilial"
                PL1.Campo2 = "filNomeFilial"
                ' IIf picks the company field by button: 5 reads txCodEmpresa and 11 reads
                ' txHGCodEmpresa. Only enabled or unset branches are listed.
                PL1.Sql = "FILIAL WHERE filCodEmpresa='" & Replace(IIf(Index = 5, txCodEmpresa.Text, txHGCodEmpresa.Text), "'", "''") & "' AND (filHabilitado Is Null OR filHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"
                PL1.SqlOrdAlfa = "ORDER BY filNomeFilial ASC"

            Case 6
                ' classes do grupo de atividades
                PL1.Titulo = "Classe do Grupo de Atividades"
                PL1.Campo1 = "CodGrupo"
                PL1.Campo2 = "CodClasse"
                sSql = "CES_CLASSE WHERE CodEmpresa='" & P_EmpCargo & "'"
                sSql = sSql & " AND CodGrupo='" & Replace(Me.txCodGrupo.Text, "'", "''") & "'"
                PL1.Sql = sSql
                PL1.SqlOrdCod = " ORDER BY CodGrupo ASC"
                PL1.SqlOrdAlfa = " ORDER BY CodClasse ASC"

            Case 7
                PL1.Titulo = "Gratificações"
                PL1.Campo1 = "DISTINCT [gtfCodTabela]"
                ' This assignment replaces the previous one, so Campo1 ends as "DISTINCT
                ' gtfCodTabela".
                PL1.Campo1 = "DISTINCT gtfCodTabela"
                PL1.Campo2 = "gtfDenominacao"
                PL1.Campo3 = "gtfDataVigencia"
                PL1.TituloCol3 = "Vigência"
                sSql = "GRATIFICACAO"
                sSql = sSql & " WHERE gtfCodEmpresa='" & P_EmpTabSalar & "'"
                PL1.Sql = sSql

                ' Sorting by vigência as the second key lists each table's validity dates in
                ' order.
                PL1.SqlOrdCod = "ORDER BY gtfCodTabela ASC,gtfDataVigencia ASC"
                PL1.SqlOrdAlfa = "ORDER BY gtfDenominacao ASC,gtfDataVigencia ASC"

            Case 8
                PL1.Titulo = "Valores de Gratificações"
                PL1.Campo1 = "gvlCodGratificacao"
                PL1.Campo2 = "gvlDenominacao"
                PL1.Campo3 = "gvlValorGratificacao"
                PL1.TituloCol3 = "Valor"
                sSql = "GRATIF_VALOR"
                sSql = sSql & " WHERE gvlCodEmpresa='" & P_EmpTabSalar & "'"
                sSql = sSql & " AND gvlCodTabela='" & Replace(Me.txHGCodTab.Text, "'", "''") & "'"
                ' The list depends on both txHGCodTab and txHGDataVigencia. The date is turned
                ' into a literal for the current database class by CR_FormatData.
                sSql = sSql & " AND gvlDataVigencia=" & oLib.CR_FormatData(Me.txHGDataVigencia.Text, HSIS.BDClasse)
                PL1.Sql = sSql

                PL1.SqlOrdCod = "ORDER BY gvlCodGratificacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY gvlDenominacao ASC"

        End Select

        ' Opens the pick list with the settings chosen above.
        PL1.Ativa()

    End Sub

	''' <summary>
	''' Passes errors raised by CRMATR1 to oErr.CR_ExibeErros with the value 16; the returned value
	''' is not used.
	''' </summary>
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim iTmp As Short
		iTmp = oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
	End Sub

End Class
