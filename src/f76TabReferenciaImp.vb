' Form that prints the salary reference tables report. On load it enables the second option only
' when both a table code and an effective date are set. The toolbar's print button builds a
' selection formula filtered by company and group, narrows it to one table and date when that
' option is chosen, and runs the report.
Option Strict Off
Option Explicit On
Friend Class f76TabReferenciaImp
	Inherits VBLibrary.VB6Form
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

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

	'---------------------------------------------------------------------------------------
	' Procedure : sImprime
	' DateTime  : 28/01/2008 09:05
	' Purpose   : Emitir as Tabelas Salariais de Referência.
	'---------------------------------------------------------------------------------------
	'
	Private Sub sImprime()
        Dim sSelFormula As String
		Dim iErro As Short
		sSelFormula = ""
		On Error GoTo Trata_Erro
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		sSelFormula = sSelFormula & "{CES_TABREF_HEADER.CodEmpresa} = '" & P_EmpTabSalar & "'"
		sSelFormula = sSelFormula & " AND {CES_TABREF_HEADER.CodGrupo} = '" & P_tsrCodAtiv & "'"

		' optOpc(1) is optOpc_001, enabled only when Form_Load found both a table code and a date.
		If optOpc(1).Value Then
			sSelFormula = sSelFormula & " and {CES_TABREF_HEADER.CodTabela} = '" & C_tsrCodTabela & "'"
			' The date is split into parts for the formula's Date function, so 28 Jan 2008 becomes
			' Date(2008,1,28).
			sSelFormula = sSelFormula & " and {CES_TABREF_VIGENCIA" & ".DataVigencia}=Date(" & Year(CDate(C_tsrDataVigencia)) & "," & Month(CDate(C_tsrDataVigencia)) & "," & DateAndTime.Day(CDate(C_tsrDataVigencia)) & ")"
		End If

		Report1.SelectionFormula = sSelFormula
		' Doubling apostrophes keeps a company name containing ' from ending the quoted literal
		' early.
		Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
		Report1.ReportFileName = CR_f76MontaNomeExterno("rctbrf", False, 0)

		' On failure, the report object's own error code and message are shown.
		If Not Report1.Action(1) Then
			iErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, MsgBoxStyle.Critical, "Impressão", 0)
		End If

TrataSaida: 
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
' After showing the error, the handler resumes at TrataSaida so the hourglass pointer is reset.
Trata_Erro: 
		iErro = oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Impressão", 0)
		Resume TrataSaida
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo Trata_Erro
		' Keys other than SAI and IMPRIME are ignored.
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select
		Exit Sub
		
Trata_Erro: 
		Dim iErro As Short
		iErro = oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		CR_s76CenterForm(Me)
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		If C_tsrCodTabela = "" Then
			optOpc(1).Enabled = False
		End If
		If C_tsrDataVigencia = "" Then
			optOpc(1).Enabled = False
		End If
		' A fresh report object replaces the field's initial one on every load, before the preview
		' is set up.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR_s77SetRPreviewDim(Report1, "Tabelas Salariais de Referência")
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
	End Sub
End Class
