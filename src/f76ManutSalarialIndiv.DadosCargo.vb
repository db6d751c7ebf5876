' Loads the salary-structure data for the job code typed in txCargo and fills the form's labels
' and combos from it. sBuscaDadosCargo finds the job's group and class, selects the matching entry
' in cbGrupos, looks up the group's current salary table and its levels, fits the typed value to a
' level, and finally loads the reference table. The lookups share form fields (sCodGrupo,
' sCodClasse, sCodTabela, dDataVigencia), so the group must be resolved before the table and
' levels. Each key release in txValor repeats the level fitting once levels are loaded.
Option Strict Off
Option Explicit On

Partial Friend Class f76ManutSalarialIndiv
	Inherits VBLibrary.VB6Form
	Dim oHistSal As New CRHstSal80.CRHistoricoSalarial

	Dim oSalPes As New o76SalarioPessoa
	Dim oCargoClasse As New o76GrupoClasseCargo

	Dim oTabSal As New o76TabelaSalarial
	Dim oTabRef As New o76TabSalRef

	Dim oGratIndiv As New o76GratIndividual
	Dim oProgSal As New o76SalAltProgramada
	Dim oLogApr As New o76LogAprovSal

	Dim sNomePessoa As String = "" 'Nome da Pessoa Posicionada em f76ManutSalarial

	''' <summary>
	''' Passed to CR_fGetTabSalVigente together with the group code.
	''' </summary>
	Dim lsCodSind As String = ""

	''' <summary>
	''' sCodGrupo, sCodTabela and sCodClasse are filled during sBuscaDadosCargo and read by its
	''' later steps.
	''' </summary>
	Dim sCodGrupo As String = ""
	Dim sCodTabela As String = ""
	Dim sCodClasse As String = ""
	Dim sCodTabRef As String = ""
	Dim sCodGrupoCb As String = ""

	Dim oPesPFF As New oTransfPFF
	Dim oPesPFU As New oTransfPFU
	Dim oHstLot As New o76HistoricoLotacao
	Dim oEmlCtrAvs As New o77EmlControleAviso
	Dim sCodCargoTrilha As String = ""
	Dim sNomCargoTrilha As String = ""
	Dim sLogPessoal0 As String = ""
	Dim sLogPessoal1 As String = ""
	Dim sLogPessoal2 As String = ""
	Dim sLogPessoal3 As String = ""
	Dim sAvalDesemp0 As String = ""
	Dim sAvalDesemp1 As String = ""
	Dim sAvalDesemp2 As String = ""
	Dim sAvalDesemp3 As String = ""

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_015, cmdPList_011, cmdPList_000, cmdPList_001, cmdPList_002, cmdPList_003})
		optTipo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optTipo_001, optTipo_000})
		MyBase.ObjectIsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The base Dispose sits in Finally, so it runs even if disposing components throws.
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
#End Region

	Private Sub sBuscaDadosCargo()
		On Error GoTo ErrFinaliza
		Dim iAux As Short


		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		sCodGrupo = ""
		sCodClasse = ""
        With oCargoClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .CodCargo = txCargo.Text
            ' When the multiple-group option is on and a group code is preset, the job is searched
            ' within that group; otherwise the group is left blank for LocalizaCargo.
            If C_CES.C_Opcoes.VincMultplGrupoCargo And C_CES.P_crgCodGrupoCd <> "" Then
                .CodGrupo = C_CES.P_crgCodGrupoCd
            Else
                .CodGrupo = ""
            End If
            .LocalizaCargo()
            ' Retorno 0 fills the codes, and 2 leaves without further work. Any other value keeps
            ' sCodGrupo empty, so the code falls to the "no group" branch below.
            If .Retorno = 0 Then
                sCodGrupo = .CodGrupo
                sCodClasse = .CodClasse
                lblClasse.Caption = sCodClasse
                lblGrupo.Caption = sCodGrupo & "-" & .Denominacao
            ElseIf .Retorno = 2 Then
                GoTo FechaForm
            End If

        End With


        If cbGrupos.ListCount > 0 Then
            If sCodGrupo <> "" Then

                'Do usuário pode escolher qlq grupo quando cargo múltiplo
                setaCB = True
                ' Index 1 is the fallback. The loop starts at 1 and never checks index 0, so an
                ' unmatched group stays at 1.
                cbGrupos.ListIndex = 1
                setaCB = False
                For iAux = 1 To cbGrupos.ListCount - 1
                    ' The group code is the trimmed text before the first "-". For example, "G01 -
                    ' Admin" gives "G01".
                    If sCodGrupo = Trim(Strings.Left(cbGrupos.List(iAux), InStr(cbGrupos.List(iAux), "-") - 1)) Then
                        setaCB = True
                        cbGrupos.ListIndex = iAux
                        setaCB = False
                        Exit For
                    End If
                Next

                If Not C_CES.C_Opcoes.VincMultplGrupoCargo Then
                    cbGrupos.Enabled = False
                End If

            Else
                ' With no group found, index 0 is selected.
                setaCB = True
                cbGrupos.ListIndex = 0
                setaCB = False
            End If

        Else
            cbGrupos.Enabled = False
        End If

        cbNiveis.Enabled = False
        lblTipoStep.Text = ""

        If sCodGrupo <> "" Then
            With CR77Lib.oModObj
                ' After the call, sCodTabela and dDataVigencia are read as the table found for the
                ' group.
                If .CR_fGetTabSalVigente(0, sCodGrupo, sCodTabela, dDataVigencia, CRObsoletas.P_tbsParGbl4, lsCodSind) Then
                    ' With no current table, the reference table is still loaded and the value is
                    ' left editable. The jump skips the step-type labels, so lblTipoStep stays
                    ' blank.
                    If sCodTabela = "" Then
                        lblTabSalVig.Caption = "Não há Tabela Salarial vigente para este Grupo"
                        sBuscaTbSalRef()
                        txValor.Enabled = True
                        GoTo FechaForm
                    Else
                        lblTabSalVig.Caption = "Vigência: " & dDataVigencia
                    End If

                    With oTabSal
                        .CodEmpresa = CR77Lib.P_EmpCargo
                        .CodGrupo = sCodGrupo
                        .CodTabela = sCodTabela
                        .DataVigencia = dDataVigencia

                        .TotalSet = False

                        .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)

                        If .Retorno = 0 Then
                            lblTabSal.Caption = sCodTabela
                            lblTabSalNome.Caption = .Denominacao
                            ' Loads into cbNiveis the levels of the table for the job's class.
                            .CarregaNiveis(cbNiveis, sCodClasse)
                            If .Retorno = 1 Then
                                iAux = CR77Lib.oErr.CR_ExibeErros(253, "", 16, "Crítica", 1)
                            ElseIf .Retorno = 0 Then
                                cbNiveis.Enabled = True
                                ' Only values from 1 to ListCount-1 are used. With 5 levels and
                                ' iNroNivel 7, index 0 is chosen.
                                If iNroNivel > 0 And iNroNivel < cbNiveis.ListCount Then
                                    cbNiveis.ListIndex = iNroNivel
                                Else
                                    cbNiveis.ListIndex = 0
                                End If
                                sEnquadraNivel(txValor.Text)
                            End If
                        End If

                    End With
                End If
            End With
            sBuscaTbSalRef()
        Else
            sBuscaTbSalRef()
            txValor.Enabled = True
            lblGrupo.Caption = "Este Cargo não está associado a um Grupo de Atividades"
        End If

        lblTipoStep.Text = "Fixo"
        ' For a variable step the value is made editable. For a fixed step, txValor keeps whatever
        ' Enabled state the earlier branches set.
        If bStepVariavel Then
            lblTipoStep.Text = "Variável"
            txValor.Enabled = True
            bStepVariavel = True
        End If


FechaForm:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' The error is shown under the title "Busca Dados do Cargo", and execution resumes at FechaForm so
' the hourglass cursor is restored.
ErrFinaliza:
        iAux = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo", 0)
        Resume FechaForm

    End Sub

    ''' <summary>
    ''' Fitting runs only when cbNiveis was enabled and filled, which happens only after levels load
    ''' with Retorno 0.
    ''' </summary>
    Private Sub txValor_KeyUp(ByRef keyCode As Short, ByRef shift As Short) Handles txValor.KeyUp
        If cbNiveis.Enabled = True Then
            If cbNiveis.Items.Count > 0 Then
                sEnquadraNivel(txValor.Text)
            End If
        End If


    End Sub

End Class
