' Shows a company's salary ranges for one activity group in a grid, with one row per position and
' one column per salary level. Loading the form reads system parameter 4 to decide whether a union
' must be chosen first, fills the group list and lays out the grid. Picking a group, or picking a
' union from the picklist, clears the grid and calls sCarregaFaixas, which walks the records of
' oNiveis. sCodGrupo is shared by the grid load and the print button, which filters the report by
' company and that group.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Friend Class f76FaixasSalariais
	Inherits VB6Form
	
	Dim oNiveis As o76TabSalNiveis
	Dim sCodGrupo As String = ""
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		Me.ObjectIsInitializing = False
	End Sub
	
	Private Sub cbGrupos_Click() Handles cbGrupos.Click
		Dim iRet As Short
		
		' Dropping to 1 row clears the old data, then the grid is regrown to fill its visible
		' height at 255 per row, so a height of 5100 gives 20 rows.
		grGrade.Rows = 1
		grGrade.Rows = grGrade.Height / 255
		sCodGrupo = ""
		CRTBAR1.CR_SetBarra("0000002")
		
		' Index 0 is the placeholder entry added in Form_Load, so it loads nothing and leaves the
		' toolbar in its initial state.
		If cbGrupos.ListIndex > 0 Then
			
			' When salary tables are tied to a union, a union code is required before any ranges
			' can be read, so message 346 is shown and focus moves to the picklist button.
			If CRObsoletas.P_tbsParGbl4 = 1 AndAlso Trim(txCodSind.Text) = "" Then
				iRet = CR77Lib.oErr.CR_ExibeErros(346, "", 16, "Crítica", 1)
				cmdPList.SetFocus()
				Exit Sub
			Else
				' Entries are built as "code - name" in sCarregaGrupos, so the code is the text
				' before the first dash, e.g. "12 - Admin" gives "12".
				sCodGrupo = Trim(VB.Left(cbGrupos.Text, InStr(cbGrupos.Text, "-") - 1))
				sCarregaFaixas()
			End If
			
			CRTBAR1.CR_SetBarra("0000001")
		End If
	End Sub
	
	Private Sub cmdPlist_Click() Handles cmdPList.Click
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
		
		' Lists only unions whose enabled flag is null or 0; the hourglass is reset in PL1_Change
		' or PL1_TrapError.
		PL1.Tipo = 0
		PL1.Titulo = "Sindicatos"
		PL1.Campo1 = "sinCodSindicato"
		PL1.Campo2 = "sinNomeSindicato"
		PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
		PL1.SqlOrdCod = "ORDER BY sinCodSindicato ASC"
		PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
		PL1.Ativa()
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo L1
		'Variáveis do CR
		Dim ISQL As String = ""
		Dim ISubRptName As String = ""
		Dim I As Short
		Dim iRet As Short
		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
				
			' Both filter values have single quotes doubled so they stay valid inside the quoted
			' selection formula.
			Case "IMPRIME"
				
				'Inicialização de Variáveis
				CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Faixas Salariais por Classe de Cargos")
				'Parametros Select
				Report1.SubreportToChange = ""
				Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
				ISQL = "{CES_TABSAL_NIVEL.CodEmpresa} = '" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'"
				ISQL = ISQL & " AND {CES_TABSAL_NIVEL.CodGrupo} = '" & Replace(sCodGrupo, "'", "''") & "'"
				Report1.SelectionFormula = ISQL
				'Parametros Formula - Sempre vem por Ultimo
				Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
				'Inicialização do Relatório
				Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcfscc", False, 0)
				'Inicializações relativas a Subrelatórios
				For I = 0 To Report1.GetNSubreports() - 1
					ISubRptName = Report1.GetNthSubreportName(I)
					Report1.SubreportToChange = ISubRptName
					Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
				Next
				If Not Report1.Action(1) Then
					iRet = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
				End If
		End Select
L0: 
		Exit Sub
L1: 
		' Any runtime error in the print steps lands here, is shown, and then returns through L0
		' to leave the handler.
		iRet = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Operação", 0)
		Resume L0
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		Dim I_iRetVar As Short
		Call setaHelpContextID(Me)
		' From here on, failures are ignored, so a failed parameter read leaves P_tbsParGbl4 at
		' its previous value.
		On Error Resume Next
		
		Me.Icon = CR77LibView.FMDI.Icon
		
		Me.Top = 45
		Me.Left = 45
		
		Me.Height = 7725
		Me.Width = 9540
		
		CRTBAR1.CR_SetBarra("0000002")
		
		oNiveis = New o76TabSalNiveis
		With oNiveis
			.BD = CR77LibLogin.HSIS.BDConexao
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
		End With
		
		lblSindicato.Caption = ""
		I_iRetVar = CR77Lib.oFAD.CR_fGetParametrosSistema(0, "", 0, 4, CR77Lib.I_sArgRet)
		If CR77Lib.I_sArgRet <> "" Then CRObsoletas.P_tbsParGbl4 = Val(CR77Lib.I_sArgRet)
		' Only the value 1 ties the tables to a union and enables the union frame; any other value
		' makes them independent.
		If CRObsoletas.P_tbsParGbl4 = 1 Then
			pnlParam4.Caption = "Tabela Salarial Vinculada a Sindicato"
			frSindicato.Enabled = True
		Else
			pnlParam4.Caption = "Tabela Salarial Independente"
			frSindicato.Enabled = False
		End If
		
		cbGrupos.AddItem("<Selecione um Grupo de Atividades>", -1)
		sCarregaGrupos()
		
		With grGrade
			.ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
			.AllowBigSelection = False
			' Six columns is only the initial layout; sCarregaFaixas resets the count to 2 plus
			' the highest level number.
			.Cols = 6
			.Rows = .Height / 255
			.set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			.set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			.set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			.set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			.set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			.set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			
			.set_ColWidth(0, 800)
			.set_ColWidth(1, 3500)
			.set_ColWidth(2, 1095)
			.set_ColWidth(3, 1095)
			.set_ColWidth(4, 1095)
			.set_ColWidth(5, 1095)
			
			.Row = 0
			.Col = 0
			.Text = "Classe"
			.Col = 1
			.Text = "Cargo"
		End With
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
	End Sub
	
	Private Sub sCarregaGrupos()
		'OBJETIVO: Listar os Grupos de Classe de Cargos Cadastrados
		
		On Error GoTo L1
		
		Dim oGrupo As New o76Grupos
		Dim iRet As Short
		
		With oGrupo
			.BD = CR77LibLogin.HSIS.BDConexao
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.TotalSet = True
			.MontaSet()
			
			' Retorno of 0 means a record is current; DoEvents keeps the form responsive while the
			' list fills.
			Do While .Retorno = 0
				cbGrupos.AddItem(.CodGrupo & " - " & .Denominacao, -1)
				.LeProximo()
				VB6Methods.DoEvents6()
			Loop 
		End With
L0: 
		cbGrupos.ListIndex = 0
		Exit Sub
L1: 
		iRet = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Carrega Grupos", 0)
		Resume L0
	End Sub
	
	Private Sub sCarregaFaixas()
		' The stack stands in for GoSub/Return: each jump to a shared block below pushes a code,
		' and L15 pops it to go back to the matching label.
		Dim sClasse As Stack(Of Integer) = New Stack(Of Integer)
		On Error GoTo L11
		Dim i As Short
		Dim NroNivel As Short
		Dim sClasseAtu As String = ""
		Dim NroLinha As Short
		Dim sCargoAtu As String = ""
		Dim iRet As Short
		'Inicializações
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		'Pesquisa SET
		With oNiveis
			.CodEmpresa = CR77Lib.P_EmpCargo
			.CodGrupo = sCodGrupo
			.TabVincSind = CRObsoletas.P_tbsParGbl4
			.CodSindicato = txCodSind.Text
			NroNivel = .GetNroMaiorNivel()
			' With no levels, the loop is skipped and L10 only updates the columns that already
			' exist.
			If NroNivel = 0 Then GoTo L10
			
			With grGrade
				.Cols = 2 + NroNivel
				
				'Limpa Grade
				For i = 2 To NroNivel + 1
					.Row = 0
					.Col = i
					.set_ColWidth(i, 0)
					.set_FixedAlignment(i, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
					.Text = ""
				Next 
			End With
			
			NroLinha = 0
			sClasseAtu = ""
			.BuscaFaixasSalariais()
		End With
		
		Do While oNiveis.Retorno = 0
			If oNiveis.CodClasse <> sClasseAtu Then
				' A new class after the first one adds a blank highlighted separator row. Trace:
				' push 1, L13 moves to the next row, L1 pushes 2, L14 colors it, L2 pushes 3, L13
				' moves down again, and L3 writes the class on that row. For the first class only
				' the push of 3 runs, so it starts on row 1.
				If NroLinha > 0 Then
					sClasse.Push(1)
					GoTo L13
L1: 
					grGrade.Row = NroLinha
					sClasse.Push(2)
					GoTo L14
				End If
L2: 
				sClasse.Push(3)
				GoTo L13
L3: 
				With grGrade
					.Row = NroLinha
					.Col = 0
					.Text = oNiveis.CodClasse
					sClasseAtu = oNiveis.CodClasse
					.Col = 1
					.Text = oNiveis.NomeCargo
					sCargoAtu = oNiveis.CodCargo
				End With
				i = 1
			End If
			If sCargoAtu <> oNiveis.CodCargo Then
				sClasse.Push(4)
				GoTo L13
L6: 
				With grGrade
					.Row = NroLinha
					.Col = 1
					.Text = oNiveis.NomeCargo
					sCargoAtu = oNiveis.CodCargo
				End With
				Do While sCargoAtu = oNiveis.CodCargo
					If oNiveis.Retorno <> 0 Then
						GoTo L10
					Else
						oNiveis.LeProximaFaixa()
						VB6Methods.DoEvents6()
					End If
				Loop 
			Else
				' A record for the current position writes its value into column level + 1, so
				' level 3 goes to column 4, formatted like 1,234.50.
				With grGrade
					.Col = oNiveis.NroNivel + 1
					.Text = VB6Methods.Format6(oNiveis.ValorNivel, "#,##0.00", 0, 0)
				End With
				oNiveis.LeProximaFaixa()
				VB6Methods.DoEvents6()
			End If
		Loop 
L10: 
		With grGrade
			' Shows only level columns that hold at least one value and titles them by level, so
			' column 4 becomes "N3".
			For NroLinha = 2 To .Cols - 1
				.Col = NroLinha
				For i = 1 To .Rows - 1
					.Row = i
					If .Text <> "" Then
						.set_ColWidth(NroLinha, 1095)
						.Row = 0
						.Text = "N" & NroLinha - 1
						Exit For
					End If
				Next 
			Next 
		End With
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
L11: 
		iRet = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Monta Faixas Salariais", 0)
		' After an error the grid still gets its column headers and the hourglass is reset at L10.
		Resume L10
		Resume 
L13: 
		NroLinha = NroLinha + 1
		' Adds a row when the cursor passes the last one, so long lists grow beyond the visible
		' height.
		If NroLinha > grGrade.Rows - 1 Then
			grGrade.Rows = NroLinha + 1
			GoTo L15
		Else
			GoTo L15
		End If
L14: 
		With grGrade
			For i = 0 To .Cols - 1
				.Col = i
				.CellBackColor = VB6Support.FromOleColor6(65535)
			Next 
		End With
L15: 
		' An empty stack means a block was reached without a matching push, and the raised error
		' is handled at L11.
		If sClasse.Count = 0 Then
			Err.Raise(3)
		End If
		
		Select Case sClasse.Pop
			Case 1
				GoTo L1
			Case 2
				GoTo L2
			Case 3
				GoTo L3
			Case 4
				GoTo L6
		End Select
	End Sub
	
	Private Sub Form_Resize() Handles MyBase.Resize
		On Error Resume Next
		If Me.WindowState = FormWindowState.Normal Then
			' Keeps a minimum height, then stretches the grid to the window, leaving a 120 margin
			' at the right and bottom.
			If Me.Height < 5835 Then Me.Height = 5835
			With grGrade
				.Width = Me.ScaleWidth - 120
				.Height = Me.ScaleHeight - (.Top + 120)
			End With
		End If
	End Sub
	
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		oNiveis = Nothing
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Status Then
			' A chosen union is stored and the grid is reloaded at once for the group already
			' selected.
			txCodSind.Text = CStr(PL1.Retorno1)
			lblSindicato.Caption = CStr(PL1.Retorno2)
			cbGrupos_Click()
		Else
			txCodSind.Text = ""
			lblSindicato.Caption = ""
		End If
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim iRet As Short
		iRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
End Class
