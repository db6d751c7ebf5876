''' <summary>
''' Form that prints the activity-group report, either for every group of the logged company or for
''' just the one group code given by the caller. The caller sets CR_CodGrupo before calling
''' CR_Exibe, since CR_Exibe disables the single-group option whenever no code has been stored yet.
''' Form_Load sets up the toolbar and a fresh report manager. The toolbar's print button runs
''' sImprime, which logs on, builds the selection filter, sets the company-name formula and report
''' file, and runs the report. Any failure is shown through the shared error display.
''' </summary>
Friend Class f76GruposImprime
	Inherits VBLibrary.VB6Form
	'#######################################################################################################################################################################
	'CRBASES/BIBLIOTECA DE FUNÇÕES/CLASSE GERENCIADOR DE RELATÓRIOS
	'#######################################################################################################################################################################
	Private Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios

	'#######################################################################################################################################################################
	Private mCodGrupo As String = ""
	Private mNomeGrupo As String = ""

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
		MyBase.ObjectIsInitializing = False
	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'METODOS-DESCRICAO
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'EX.: uso: objeto.CR_Exibe()

	Public Sub CR_Exibe()
		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		If Me.mCodGrupo = "" Then
			' With no group code the single-group option cannot be chosen, so sImprime never
			' filters on an empty code.
			optOpc(1).Enabled = False
		End If
	End Sub

	'REPASSA CODIGO DO GRUPO
	Public WriteOnly Property CR_CodGrupo() As String
		Set(ByVal Value As String)
			' The value is stored without checks; only CR_Exibe reacts to it being empty.
			Me.mCodGrupo = Value
		End Set
	End Property

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'FUNÇÕES E SUBROTINAS DE USO INTERNO
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

	Private Sub sImprime()

		Dim sFil As String = ""

		' Any runtime error below jumps to ImprimeErr, which still leads back to restoring the
		' mouse pointer.
		On Error GoTo ImprimeErr

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		'CONECTA AO SERVIDOR DE RELATORIOS
		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

		'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

		'SELECIONA EMPRESA LOGADA
		sFil = "{CES_GRUPO_ATIVIDADE.CODEMPRESA} = '" & Replace(P_EmpCargo, "'", "''") & "'"

		'IMPRIME SOMENTE O GRUPO DESTA TELA
		If optOpc(1).Value = True Then
			' The group is added to the company filter, as group codes repeat across companies.
			sFil = sFil & " and {CES_GRUPO_ATIVIDADE.CODGRUPO} = '" & Replace(mCodGrupo, "'", "''") & "'"
		End If

		'PASSA FORMULA DE SELECAO
		Report1.SelectionFormula = sFil

		' Apostrophes in the company name are doubled so the quoted literal stays closed, as in
		' the selection filter above.
		Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)

		Report1.ReportFileName = CR_f76MontaNomeExterno("rcgrat", False, 0)

		' A failed run returns False and reports the manager's own code and message rather than
		' raising an error, then falls through to the pointer reset.
		If Not Report1.Action(1) Then
			CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

ImprimeFunOk:
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

		' Keeps the normal path from running into the error handler below.
		Exit Sub

ImprimeErr:
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)

		' Resume clears the error state and continues at the pointer reset, so the hourglass never
		' stays on.
		Resume ImprimeFunOk

	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'EVENTOS-AO USUARIO
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo ErrorHandler
		' Any other button key is ignored.
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select
		Exit Sub
' Catches errors from closing the form; sImprime handles its own.
ErrorHandler:
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		CR_s76CenterForm(Me)
		Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		Me.CRTBAR1.CR_SetBarra("0000001")
		' Replaces the instance created with the field, so each load works with a new report
		' manager.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR_s77SetRPreviewDim(Report1, "Grupos de Atividades")
	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	End Sub
End Class
