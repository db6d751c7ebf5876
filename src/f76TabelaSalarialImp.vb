' Prints the salary tables report. On load, the form disables the second option when either the
' table code or the competence date is empty, and it prepares the report manager. The toolbar
' either closes the form or calls sImprime. sImprime logs on to the data source and builds a
' selection formula by company and group. When the second option is chosen, the formula is
' narrowed to one table and effective date. It then sets two header formulas and prints the
' report. Errors are shown through oErr.
Imports VBLibrary
Imports CR77Lib.basGeral
Imports CR77Lib.basEnumeradores
Imports CR77Lib.TipoErros

Friend Class f76TabelaSalarialImp
    Inherits VB6Form

    ''' <summary>
    ''' This instance is replaced in Form_Load, and that new instance is the one sImprime configures
    ''' and prints.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Public optOpc As VB6ControlArray(Of VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_000, optOpc_001})
        Me.ObjectIsInitializing = False
    End Sub


	Private Sub sImprime()


		Dim slSelFormula As String = ""

		' A runtime error goes to Erro, which shows it and resumes at Trata_Erro, so the hourglass
		' pointer is always reset.
		On Error GoTo Erro

		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)


		' ******************************************************************
		' SELECIONA AS TABELA QUE IRAO SER IMPRESSAS
		' ******************************************************************
		slSelFormula = "{CES_TABSAL_HEADER.CodEmpresa} = '" & P_EmpTabSalar & "'"
		slSelFormula = slSelFormula & " AND {CES_TABSAL_HEADER.CodGrupo} = '" & C_CES.P_tbsCodAtiv & "'"

		If optOpc(1).value = True Then
			slSelFormula = slSelFormula & " AND {CES_TABSAL_HEADER.CodTabela} = '" & C_CES.P_tbsCodTabSal & "'"

			' The competence value is split into year, month and day for Date(y,m,d), so the
			' formula does not rely on a date text format.
			slSelFormula = slSelFormula & " AND {CES_TABSAL_VIGENCIA.DataVigencia}=Date(" & Year(CDate(C_CES.P_tbsDtCompetencia)) & "," & Month(CDate(C_CES.P_tbsDtCompetencia)) & "," & DateAndTime.Day(CDate(C_CES.P_tbsDtCompetencia)) & ")"
		End If

		Report1.SelectionFormula = slSelFormula

		' ******************************************************************
		' MOSTRA A LINHA DA EMPRESA NO CABECARIO DO RELATORIO
		' ******************************************************************
		Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)

		' ******************************************************************
		' SETA A FORMULA PARA COLOCAR INFORMACOES NO CABECALHO
		' ******************************************************************

		Dim slConteudo As String = ""

		oFAD.CR_fGetOpcaoModulo(CR_enumModuloCliente.CR_enumCES, CR_enumOpcoes_AColunas.CR_enumCESTabelaSalarialVariavel, slConteudo)

		' Only the option value "1" gives "Variável"; any other value, including empty, gives
		' "Fixo".
		If Trim(slConteudo) = "1" Then
			slConteudo = "Variável"
		Else
			slConteudo = "Fixo"
		End If

		Report1.SetFormula("TipoStep= '" & slConteudo & "'", 2)


		Report1.ReportFileName = CR_f76MontaNomeExterno("rctabs", False, 0)

		' A failed print does not raise an error, so the manager's own code and message are shown
		' here.
		If Report1.Action(CR_enumRelatorioAcao.PrintOut) = False Then

			oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, TipoErros.CR_Erro, "Impressão", 0)
		End If

Trata_Erro:

		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

		Exit Sub

Erro:

		oErr.CR_ExibeErros(Err.Number, Err.Description, TipoErros.CR_Erro, "Impressão", 0)

		Resume Trata_Erro
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		Dim slKey As Object


		On Error GoTo Trata_Erro

		slKey = Button.Key
		' Any key other than SAI or IMPRIME is ignored.
		Select Case slKey
			Case "SAI" 'sair
				Unload6(Me)

			Case "IMPRIME" 'imprimir
				sImprime()

		End Select

		Exit Sub

Trata_Erro:

		oErr.CR_ExibeErros(Err.Number, Err.Description, TipoErros.CR_Erro, "Operação", 0)
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		CR_s76CenterForm(Me)
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")

		' Without a table code or competence date, the filtered print would compare against an
		' empty code or fail in CDate.
		If C_CES.P_tbsCodTabSal = "" Then
			optOpc(1).Enabled = False
		End If

		If C_CES.P_tbsDtCompetencia = "" Then
			optOpc(1).Enabled = False
		End If

		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR_s77SetRPreviewDim(Report1, "Tabelas Salariais")

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload


	End Sub
End Class
