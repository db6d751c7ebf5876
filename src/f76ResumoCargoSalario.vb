' Validates person-type selections and three percentage fields, then drives a report manager
' object to print a summary of positions and salaries. Form_Load fills three checked lists from
' TIPO_PESSOA. At print time the selected two-character codes go into the shared vtTipoPessoa
' arrays, which feed both the record selection formula and a series of numbered report formulas.
' The lotação structure option, its picklist and two checkboxes set the TpResumo, EstrLot and
' NroPosLot formulas, and the picklist's first return value is kept in SubDivisao for the position
' count. The toolbar IMPRIME button starts printing through sImprime.
Partial Friend Class f76ResumoCargoSalario
	Inherits VBLibrary.VB6Form
	
	Dim dsettrb As ADODB.Recordset
	''' <summary>
	''' Query text shared by the class and rebuilt from scratch on each sImprime-independent call to
	''' sCarregaTpPess.
	''' </summary>
	Dim Sql As String = ""
	Dim Sqln As String = ""
	
	''' <summary>
	''' Codes picked in each list, rebuilt on every print attempt and read by the formula-building
	''' loops later in the same call.
	''' </summary>
	Dim vtTipoPessoaEfet() As String
	Dim vtTipoPessoaTemp() As String
	Dim vtTipoPessoaEstag() As String
	Dim p, aux As Object
	''' <summary>
	''' Position count sent to the report as NroPosLot: it comes from CR_fNroPosLot for the second
	''' structure option and is fixed at 17 otherwise.
	''' </summary>
	Dim nroPoslot As Short
	''' <summary>
	''' First return value of the picklist, set in PL1_Change; it stays 0 until a lotação is picked.
	''' </summary>
	Dim SubDivisao As Short
	''' <summary>
	''' Report manager; Form_Load replaces this instance with a new one before configuring its
	''' preview.
	''' </summary>
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		opTpRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRel_001, opTpRel_000})
		opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_002, opEstrLot_001})
		MyBase.ObjectIsInitializing = False
	End Sub

	''' <summary>
	''' Validates the form and, only when every check passes, builds the selection and formula
	''' strings and runs the report. Each failed check shows a message and returns before the
	''' hourglass is set, so those exits need no pointer reset.
	''' </summary>
	Private Sub sImprime()

		On Error GoTo TrataErro
		
		' Counts the selections of each list in turn, and later just receives the return values of
		' the message calls.
		Dim nTotErros As Short
		nTotErros = 0
		Dim i As Short
		
		Dim formu As String = ""
		Dim formu2 As String = ""
		For i = 0 To LstTpPessEfet.ListCount - 1
			If LstTpPessEfet.Selected(i) Then
				' The first selected item resizes the array to one element, so codes left over
				' from an earlier print are dropped; at the end of the loop the upper bound equals
				' the count minus one.
				ReDim Preserve vtTipoPessoaEfet(nTotErros)
				' Keeps the first two characters of the "code - denomination" text built by
				' sCarregaTpPess, so an item starting "07 - " yields "07".
				vtTipoPessoaEfet(nTotErros) = Mid(LstTpPessEfet.List(i), 1, 2)
				nTotErros = nTotErros + 1
			End If
		Next 
		' The loops below index each array from 0 and read element 0 unconditionally, so each list
		' must have at least one selection.
		If nTotErros = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa - Efetivos", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		
		nTotErros = 0
		For i = 0 To LstTpPessTemp.ListCount - 1
			If LstTpPessTemp.Selected(i) Then
				ReDim Preserve vtTipoPessoaTemp(nTotErros)
				vtTipoPessoaTemp(nTotErros) = Mid(LstTpPessTemp.List(i), 1, 2)
				nTotErros = nTotErros + 1
			End If
		Next i
		If nTotErros = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa - Temporários", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If

		nTotErros = 0
		For i = 0 To LstTpPessEstag.ListCount - 1
			If LstTpPessEstag.Selected(i) Then
				ReDim Preserve vtTipoPessoaEstag(nTotErros)
				vtTipoPessoaEstag(nTotErros) = Mid(LstTpPessEstag.List(i), 1, 2)
				nTotErros = nTotErros + 1
			End If
		Next i
		If nTotErros = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa - Estagiários", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		

		' Checks run in the order effective, temporary, intern, and focus moves to the first field
		' that fails.
		If Not VBLibrary.VB6Methods.IsNumeric6(txPercEfetivos.Text) Then
			nTotErros = oErr.CR_Msg(24, 16, "Crítica")
			txPercEfetivos.SetFocus()
			Exit Sub
		End If
		
		If Not VBLibrary.VB6Methods.IsNumeric6(txPercTemp.Text) Then
			nTotErros = oErr.CR_Msg(24, 16, "Crítica")
			txPercTemp.SetFocus()
			Exit Sub
		End If
		
		If Not VBLibrary.VB6Methods.IsNumeric6(txPercEstag.Text) Then
			nTotErros = oErr.CR_Msg(24, 16, "Crítica")
			txPercEstag.SetFocus()
			Exit Sub
		End If
		
		' A subdivision report needs a lotação chosen through the picklist, so focus moves to the
		' picklist button.
		If chkSubDivisao.Value = 1 Then
			If txSubDvLot.Text = "" Then
				nTotErros = oErr.CR_Msg(24, 16, "Crítica")
				cmdPLst.SetFocus()
				Exit Sub
			End If
		End If
		
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		' Only the second structure option asks for the position count of the picked subdivision.
		If opEstrLot(2).Value = True Then
			nroPoslot = oModObj.CR_fNroPosLot(SubDivisao)
		Else
			nroPoslot = 17
		End If
		
		' Logs on with the stored connection data before the selection and formulas are set.
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
		' With general emission unchecked, records are limited to the current company. Form_Load
		' enables this checkbox only when CR_Restricao is 0.
		If chkEmissaoGeral.Value = 0 Then
			formu = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
		End If
		
		' Joins all three code lists into one "in" list. The effective codes come first without a
		' leading comma, which lets the other two lists always prepend one. For example, effective
		' '01','02', intern '05' and temporary '03' give in ['01','02','05','03'].
		formu2 = " {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEfet, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEfet(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEfet(i) & "'"
			End If
		Next
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEstag, 1)
			formu2 = formu2 & ",'" & vtTipoPessoaEstag(i) & "'"
		Next
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaTemp, 1)
			formu2 = formu2 & ",'" & vtTipoPessoaTemp(i) & "'"
		Next
		formu2 = formu2 & "]"
		
		formu = formu & formu2
		
		Report1.SelectionFormula = formu
		
		' TpResumo is 1 for the first structure option, and 3 or 2 for the second depending on
		' grouping. EstrLot is 2 only when subdivision is checked. NroPosLot is sent only for the
		' second option.
		If (opEstrLot(1).Value = True) Then
			Report1.SetFormula("TpResumo = 1", 1)
			Report1.SetFormula("EstrLot = 1", 2)
		ElseIf (opEstrLot(2).Value = True) Then 
			If (chkAgrupLotac.Value = 1) Then
				Report1.SetFormula("TpResumo = 3", 1)
			Else
				Report1.SetFormula("TpResumo = 2", 1)
			End If
			If (chkSubDivisao.Value = 1) Then
				Report1.SetFormula("EstrLot = 2", 2)
			Else
				Report1.SetFormula("EstrLot = 1", 2)
			End If
			Report1.SetFormula("NroPosLot= " & nroPoslot, 3)
		End If
		
		' Swaps the first comma for a dot so the report formula reads a number. For "12,50", pos
		' is 3, Left gives "12" and Right takes 5-3=2 characters "50", producing PercEfetivos=
		' 12.50/100.
		Dim pos As Short
		pos = InStr(1, txPercEfetivos.Text, ",")

		If (pos = 0) Then
			formu2 = txPercEfetivos.Text
		Else
			formu2 = Strings.Left(txPercEfetivos.Text, pos - 1) & "." & Strings.Right(txPercEfetivos.Text, VBLibrary.VB6Methods.Len6(txPercEfetivos.Text) - pos)
		End If
		Report1.SetFormula("PercEfetivos= " & formu2 & "/100", 4)
		
		pos = InStr(1, txPercEstag.Text, ",")
		If (pos = 0) Then
			formu2 = txPercEstag.Text
		Else
			formu2 = Strings.Left(txPercEstag.Text, pos - 1) & "." & Strings.Right(txPercEstag.Text, VBLibrary.VB6Methods.Len6(txPercEstag.Text) - pos)
		End If
		Report1.SetFormula("PercEstag= " & formu2 & "/100", 5)
		
		pos = InStr(1, txPercTemp.Text, ",")
		If (pos = 0) Then
			formu2 = txPercTemp.Text
		Else
			formu2 = Strings.Left(txPercTemp.Text, pos - 1) & "." & Strings.Right(txPercTemp.Text, VBLibrary.VB6Methods.Len6(txPercTemp.Text) - pos)
		End If
		Report1.SetFormula("PercTemp= " & formu2 & "/100", 6)
		
		' Slots 7 to 12 define, for each category, a 1-or-0 counter and a value that is {@Salario}
		' for matching codes and 0 otherwise. This lets the report total each category on its own.
		formu2 = "QtdEfetivos= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEfet, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEfet(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEfet(i) & "'"
			End If
		Next
		formu2 = formu2 & "] then 1 else 0;"
		Report1.SetFormula(formu2, 7)
		
		formu2 = "SalEfetivos= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEfet, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEfet(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEfet(i) & "'"
			End If
		Next
		formu2 = formu2 & "] then {@Salario} else 0;"
		Report1.SetFormula(formu2, 8)
		
		formu2 = "QtdEstagiarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEstag, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEstag(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEstag(i) & "'"
			End If
		Next
		formu2 = formu2 & "] then 1 else 0;"
		Report1.SetFormula(formu2, 9)

		formu2 = "SalEstagiarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEstag, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEstag(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEstag(i) & "'"
			End If
		Next
		formu2 = formu2 & "] then {@Salario} else 0;"
		Report1.SetFormula(formu2, 10)

		formu2 = "QtdTemporarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaTemp, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaTemp(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaTemp(i) & "'"
			End If
		Next
		formu2 = formu2 & "] then 1 else 0;"
		Report1.SetFormula(formu2, 11)

		formu2 = "SalTemporarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaTemp, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaTemp(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaTemp(i) & "'"
			End If
		Next
		formu2 = formu2 & "] then {@Salario} else 0;"
		Report1.SetFormula(formu2, 12)

		' opTpRel(0) chooses between two report layouts, whose external file name is built by
		' CR_f76MontaNomeExterno.
		If opTpRel(0).Value = True Then
			Report1.ReportFileName = CR_f76MontaNomeExterno("rcrcsa", False, 0)
		Else
			Report1.ReportFileName = CR_f76MontaNomeExterno("rcrcss", False, 0)
		End If

		' When Action(1) returns False, the manager's own error code and message are shown.
		If Not Report1.Action(1) Then
			nTotErros = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

' Shared exit that restores the default pointer on both the normal path and the error path.
bye: 
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub

' Reports the runtime error, ends any progress display, then resumes at bye so the pointer is
' reset.
TrataErro: 
		nTotErros = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		oProgresso.CR_Termina()
		
		Resume bye
	End Sub
	
	''' <summary>
	''' Performs the same validation and report setup as sImprime, with two differences. The company
	''' filter is always applied, whatever chkEmissaoGeral says, and formula slot 0 receives the
	''' company name.
	''' </summary>
	Private Sub cmdImprimir_Click()
		
		On Error GoTo TrataErro
		
		Dim nTotErros As Short
		nTotErros = 0
		Dim i As Short
		
		Dim formu As String = ""
		Dim formu2 As String = ""
		For i = 0 To LstTpPessEfet.ListCount - 1
			If LstTpPessEfet.Selected(i) Then
				ReDim Preserve vtTipoPessoaEfet(nTotErros)
				vtTipoPessoaEfet(nTotErros) = Mid(LstTpPessEfet.List(i), 1, 2)
				nTotErros = nTotErros + 1
			End If
		Next 
		If nTotErros = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa - Efetivos", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		
		nTotErros = 0
		For i = 0 To LstTpPessTemp.ListCount - 1
			If LstTpPessTemp.Selected(i) Then
				ReDim Preserve vtTipoPessoaTemp(nTotErros)
				vtTipoPessoaTemp(nTotErros) = Mid(LstTpPessTemp.List(i), 1, 2)
				nTotErros = nTotErros + 1
			End If
		Next 
		If nTotErros = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa - Temporários", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		
		nTotErros = 0
		For i = 0 To LstTpPessEstag.ListCount - 1
			If LstTpPessEstag.Selected(i) Then
				ReDim Preserve vtTipoPessoaEstag(nTotErros)
				vtTipoPessoaEstag(nTotErros) = Mid(LstTpPessEstag.List(i), 1, 2)
				nTotErros = nTotErros + 1
			End If
		Next 
		If nTotErros = 0 Then
			VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa - Estagiários", MsgBoxStyle.Critical, "Crítica")
			Exit Sub
		End If
		
		If Not VBLibrary.VB6Methods.IsNumeric6(txPercEfetivos.Text) Then
			nTotErros = oErr.CR_Msg(24, 16, "Crítica")
			txPercEfetivos.SetFocus()
			Exit Sub
		End If
		
		If Not VBLibrary.VB6Methods.IsNumeric6(txPercTemp.Text) Then
			nTotErros = oErr.CR_Msg(24, 16, "Crítica")
			txPercTemp.SetFocus()
			Exit Sub
		End If
		
		If Not VBLibrary.VB6Methods.IsNumeric6(txPercEstag.Text) Then
			nTotErros = oErr.CR_Msg(24, 16, "Crítica")
			txPercEstag.SetFocus()
			Exit Sub
		End If
		
		If chkSubDivisao.Value = 1 Then
			If txSubDvLot.Text = "" Then
				nTotErros = oErr.CR_Msg(24, 16, "Crítica")
				cmdPLst.SetFocus()
				Exit Sub
			End If
		End If
		
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		If opEstrLot(2).Value = True Then
			nroPoslot = oModObj.CR_fNroPosLot(SubDivisao)
		Else
			nroPoslot = 17
		End If
		
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
		formu = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
		
		' Starts with " AND " because the company clause above is always present here.
		formu2 = " AND {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEfet, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEfet(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEfet(i) & "'"
			End If
		Next
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEstag, 1)
			formu2 = formu2 & ",'" & vtTipoPessoaEstag(i) & "'"
		Next
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaTemp, 1)
			formu2 = formu2 & ",'" & vtTipoPessoaTemp(i) & "'"
		Next
		formu2 = formu2 & "]"
		
		formu = formu & formu2
		
		Report1.SelectionFormula = formu
		' Doubles any single quotes in the company name so the quoted formula string stays intact.
		Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
		
		If (opEstrLot(1).Value = True) Then
			Report1.SetFormula("TpResumo = 1", 1)
			Report1.SetFormula("EstrLot = 1", 2)
		ElseIf (opEstrLot(2).Value = True) Then 
			If (chkAgrupLotac.Value = 1) Then
				Report1.SetFormula("TpResumo = 3", 1)
			Else
				Report1.SetFormula("TpResumo = 2", 1)
			End If
			If (chkSubDivisao.Value = 1) Then
				Report1.SetFormula("EstrLot = 2", 2)
			Else
				Report1.SetFormula("EstrLot = 1", 2)
			End If
			Report1.SetFormula("NroPosLot= " & nroPoslot, 3)
		End If
		
		Dim pos As Short
		pos = InStr(1, txPercEfetivos.Text, ",")
		If (pos = 0) Then
			formu2 = txPercEfetivos.Text
		Else
			formu2 = Strings.Left(txPercEfetivos.Text, pos - 1) & "." & Strings.Right(txPercEfetivos.Text, VBLibrary.VB6Methods.Len6(txPercEfetivos.Text) - pos)
		End If
		Report1.SetFormula("PercEfetivos= " & formu2 & "/100", 4)
		
		pos = InStr(1, txPercEstag.Text, ",")
		If (pos = 0) Then
			formu2 = txPercEstag.Text
		Else
			formu2 = Strings.Left(txPercEstag.Text, pos - 1) & "." & Strings.Right(txPercEstag.Text, VBLibrary.VB6Methods.Len6(txPercEstag.Text) - pos)
		End If
		Report1.SetFormula("PercEstag= " & formu2 & "/100", 5)
		
		pos = InStr(1, txPercTemp.Text, ",")
		If (pos = 0) Then
			formu2 = txPercTemp.Text
		Else
			formu2 = Strings.Left(txPercTemp.Text, pos - 1) & "." & Strings.Right(txPercTemp.Text, VBLibrary.VB6Methods.Len6(txPercTemp.Text) - pos)
		End If
		Report1.SetFormula("PercTemp= " & formu2 & "/100", 6)
		
		formu2 = "QtdEfetivos= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEfet, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEfet(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEfet(i) & "'"
			End If
		Next 
		formu2 = formu2 & "] then 1 else 0;"
		Report1.SetFormula(formu2, 7)
		
		formu2 = "SalEfetivos= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEfet, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEfet(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEfet(i) & "'"
			End If
		Next 
		formu2 = formu2 & "] then {@Salario} else 0;"
		Report1.SetFormula(formu2, 8)
		
		formu2 = "QtdEstagiarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEstag, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEstag(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEstag(i) & "'"
			End If
		Next 
		formu2 = formu2 & "] then 1 else 0;"
		Report1.SetFormula(formu2, 9)
		
		formu2 = "SalEstagiarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaEstag, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaEstag(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaEstag(i) & "'"
			End If
		Next 
		formu2 = formu2 & "] then {@Salario} else 0;"
		Report1.SetFormula(formu2, 10)
		
		formu2 = "QtdTemporarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaTemp, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaTemp(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaTemp(i) & "'"
			End If
		Next 
		formu2 = formu2 & "] then 1 else 0;"
		Report1.SetFormula(formu2, 11)
		
		formu2 = "SalTemporarios= IF {PESSOA_PESS.pesTipoPessoa} in ["
		For i = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoaTemp, 1)
			If i = 0 Then
				formu2 = formu2 & "'" & vtTipoPessoaTemp(i) & "'"
			Else
				formu2 = formu2 & ",'" & vtTipoPessoaTemp(i) & "'"
			End If
		Next 
		formu2 = formu2 & "] then {@Salario} else 0;"
		Report1.SetFormula(formu2, 12)
		
		If opTpRel(0).Value = True Then
			Report1.ReportFileName = CR_f76MontaNomeExterno("rcrcsa", False, 0)
		Else
			Report1.ReportFileName = CR_f76MontaNomeExterno("rcrcss", False, 0)
		End If
		
		If Not Report1.Action(1) Then
			nTotErros = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

bye: 
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
TrataErro: 
		nTotErros = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		oProgresso.CR_Termina()
		
		Resume bye
	End Sub
	
	Private Sub cmdOK_Click()
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	''' <summary>
	''' Sets up a simple picklist over ESTRUTURA_LOTACAO, showing sequence number and denomination
	''' and sortable by either one. The hourglass set here is cleared in PL1_Change or
	''' PL1_TrapError.
	''' </summary>
	Private Sub cmdPlst_Click() Handles cmdPLst.Click
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = HSIS.BDClasse
		PL1.DBConexao = HSIS.BDConexao
		PL1.Tipo = CRPLst80.crEnumTipoPickList.PicklistSimples
		PL1.Titulo = "Estrutura Lotação"
		PL1.Campo1 = "eslLotacaoNroSeql"
		PL1.Campo2 = "eslLotacaoDenominacao"
		PL1.Sql = "ESTRUTURA_LOTACAO"
		PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
		PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
		
		PL1.Ativa()
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		
		On Error GoTo TrataErro
		' Keys other than SAI and IMPRIME are ignored.
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select
		Exit Sub
' Reports errors that reach this handler while the button action runs.
TrataErro: 
		Dim nTotErros As Short
		nTotErros = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		Call setaHelpContextID(Me)
		Me.Icon = FMDI.Icon
		Me.Top = 100
		Me.Left = 3600
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		
		CRTBAR1.CR_SetBarra("0000001")
		
		' Only users whose CR_Restricao is 0 may toggle general emission, which removes the
		' company filter in sImprime.
		If (oSegMgr.CR_Restricao = 0) Then
			chkEmissaoGeral.Enabled = True
		Else
			chkEmissaoGeral.Enabled = False
		End If
		
		' Each list runs its own query and receives the same person types.
		sCarregaTpPess(LstTpPessEfet)
		sCarregaTpPess(LstTpPessTemp)
		sCarregaTpPess(LstTpPessEstag)
		' Starts on the first structure option, so the picklist button stays disabled until the
		' second option is chosen.
		opEstrLot(1).Value = True
		cmdPLst.Enabled = False
		
		' The fresh manager gets its preview settings and title before any print.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		Call CR_s77SetRPreviewDim(Report1, "Resumo de Cargos e Salários")
	End Sub
	
	''' <summary>
	''' Fills a checked list with "code - denomination" items for person types whose tppTipoFisJur
	''' is 1, ordered by code. It highlights the first item when any exist; an empty result leaves
	''' the list empty.
	''' </summary>
	Private Sub sCarregaTpPess(ByRef pLst As VBLibrary.VB6CheckedListBox)
		
		On Error GoTo TrataErro
		
		Dim X As Short
		Dim rsTpPess As ADODB.Recordset
		
		pLst.Clear()
		Sql = "SELECT * FROM TIPO_PESSOA"
		Sql = Sql & " Where tppTipoFisJur = 1"
		Sql = Sql & " ORDER BY tppCodTipoPessoa ASC"
		
		rsTpPess = HSIS.BDConexao.Execute(Sql, , 0)
		
		If Not rsTpPess.EOF Then
			Do While Not rsTpPess.EOF
				pLst.AddItem(CStr(rsTpPess.Fields("tppCodTipoPessoa").Value & " - " & rsTpPess.Fields("tppDenominacao").Value), -1)
				rsTpPess.MoveNext()
			Loop
			pLst.ListIndex = 0
		End If
		
Sai: 
		If Not rsTpPess Is Nothing Then
			rsTpPess.Close()
		End If
		rsTpPess = Nothing
		Exit Sub
		
TrataErro: 
		' If CR_TrataErros returns 5, execution continues after the failing line; any other result
		' goes to Sai, which closes the recordset.
		X = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		If X = 5 Then
			Resume Next
		End If
		Resume Sai
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	End Sub
	
	''' <summary>
	''' Leaving the second option clears the picked lotação, unchecks and disables both checkboxes,
	''' and disables the picklist button. This way no subdivision settings carry into the first
	''' option's report.
	''' </summary>
	Private Sub opEstrLot_Click(ByRef Index As Short)
		If Index <> 2 Then
			cmdPLst.Enabled = False
			txSubDvLot.Text = ""
			chkSubDivisao.Value = 0
			chkAgrupLotac.Value = 0
			chkSubDivisao.Enabled = False
			chkAgrupLotac.Enabled = False
		Else
			cmdPLst.Enabled = True
			cmdPLst.SetFocus()
			chkSubDivisao.Enabled = True
			chkAgrupLotac.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' A False status means nothing was picked, so the text is cleared. Otherwise Retorno1 is kept
	''' for CR_fNroPosLot and the second structure option is selected. Either way, the pointer set
	''' by cmdPlst_Click is restored.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		If Not Status Then
			txSubDvLot.Text = ""
		Else
			SubDivisao = PL1.Retorno1
			txSubDvLot.Text = (PL1.Retorno2)
			opEstrLot(2).Value = True
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Shows the picklist's error and restores the pointer, since PL1_Change will not run to do it.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		Dim nTotErros As Integer
		nTotErros = oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Swallows Enter and turns a typed dot into a comma, so decimals are entered with commas; the
	''' print routines later turn that comma back into a dot.
	''' </summary>
	Private Sub txPercEfetivos_KeyPress(ByRef KeyAscii As Short) Handles txPercEfetivos.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
	End Sub
	
	''' <summary>
	''' Reformats the value to two decimal places when focus leaves the field.
	''' </summary>
	Private Sub txPercEfetivos_LostFocus() Handles txPercEfetivos.LostFocus
		txPercEfetivos.Text = VBLibrary.VB6Methods.Format6(txPercEfetivos.Text, "#,##0.00", 0, 0)
	End Sub
	
	''' <summary>
	''' Uses the same key handling as txPercEfetivos_KeyPress.
	''' </summary>
	Private Sub txPercEstag_KeyPress(ByRef KeyAscii As Short) Handles txPercEstag.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
	End Sub
	
	''' <summary>
	''' Uses the same two-decimal reformatting as txPercEfetivos_LostFocus.
	''' </summary>
	Private Sub txPercEstag_LostFocus() Handles txPercEstag.LostFocus
		txPercEstag.Text = VBLibrary.VB6Methods.Format6(txPercEstag.Text, "#,##0.00", 0, 0)
	End Sub
	
	''' <summary>
	''' Uses the same key handling as txPercEfetivos_KeyPress.
	''' </summary>
	Private Sub txPercTemp_KeyPress(ByRef KeyAscii As Short) Handles txPercTemp.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
	End Sub
	
	''' <summary>
	''' Uses the same two-decimal reformatting as txPercEfetivos_LostFocus.
	''' </summary>
	Private Sub txPercTemp_LostFocus() Handles txPercTemp.LostFocus
		txPercTemp.Text = VBLibrary.VB6Methods.Format6(txPercTemp.Text, "#,##0.00", 0, 0)
	End Sub

End Class
