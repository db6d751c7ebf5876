' Manages an individual salary-maintenance screen: it sets the toolbar state as fields change,
' matches a salary value to a level in cbNiveis, fills the grDistr grid with salary bands or index
' bands, and builds a tree of scheduled changes. sMostraTela loads the person's data while
' lfLoading is True, so the four change handlers leave the toolbar alone during the load.
' sMontaFaixas fills vFaixa and iNroNiveisRef through oTabRef. sMontaRTG reads both of these, so
' it needs sMontaFaixas to have run first for the same table. Both grid builders mark the row that
' holds txValor through MarcaCelula. sBuscaProgramacao stores competence and service codes in node
' tags, and TVProg_NodeClick reads them back.
Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary.VB6Methods
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports CR77Lib
Imports CR77LibView

Partial Friend Class f76ManutSalarialIndiv
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Only nodes whose key starts with "S" (service nodes) set lCompetencia from the parent's tag
	''' and iCodServico from the node's own tag, then enable cmdConsulta. The root and "C"
	''' competence nodes disable it, and any other key leaves everything unchanged.
	''' </summary>
	Private Sub TVProg_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TVProg.NodeClick

		On Error GoTo Erro_Node

		' This test must come first: the root has no parent, and the code below reads
		' Node.Parent.Tag.
		If IsNothing(Node.Parent) Then
			CRTBAR1.CR_SetBarra("10202")
			Me.cmdConsulta.Enabled = False
			Exit Sub
		End If

		If VB.Left(Node.Key, 1) = "C" Then
			CRTBAR1.CR_SetBarra("10202")
			Me.cmdConsulta.Enabled = False
			Exit Sub
		ElseIf VB.Left(Node.Key, 1) <> "S" Then
			Exit Sub
		End If

		lCompetencia = Node.Parent.Tag
		iCodServico = Node.Tag

		cmdConsulta.Enabled = True

		CRTBAR1.CR_SetBarra("20101")

Sai_Node:
		Exit Sub

Erro_Node:

		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Seleção", 0)
		Resume Sai_Node

	End Sub

	''' <summary>
	''' The same rule is repeated in the cargo, log and value handlers. Toolbar "000220" is used
	''' only when AprovReajuste is 1, I_fAprAltSalIndv holds and the user level is not 0; every
	''' other case uses "000110".
	''' </summary>
	Private Sub txAvalDesemp_Change() Handles txAvalDesemp.Change

		If lfLoading Then Exit Sub

		If C_Opcoes.AprovReajuste = 1 Then
			If I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
				CRTBAR1.CR_SetBarra("000220")
			Else
				CRTBAR1.CR_SetBarra("000110")
			End If
		Else
			CRTBAR1.CR_SetBarra("000110")
		End If

	End Sub

	Private Sub txCargo_Change() Handles txCargo.Change

		If lfLoading Then Exit Sub

		If C_Opcoes.AprovReajuste = 1 Then
			If I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
				CRTBAR1.CR_SetBarra("000220")
			Else
				CRTBAR1.CR_SetBarra("000110")
			End If
		Else
			CRTBAR1.CR_SetBarra("000110")
		End If

	End Sub

	Private Sub txLogPess_Change() Handles txLogPess.Change

		If lfLoading Then Exit Sub

		If C_Opcoes.AprovReajuste = 1 Then
			If I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
				CRTBAR1.CR_SetBarra("000220")
			Else
				CRTBAR1.CR_SetBarra("000110")
			End If
		Else
			CRTBAR1.CR_SetBarra("000110")
		End If

	End Sub

	Private Sub txValor_Change() Handles txValor.Change

		If lfLoading Then Exit Sub

		If C_Opcoes.AprovReajuste = 1 Then
			If I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
				CRTBAR1.CR_SetBarra("000220")
			Else
				CRTBAR1.CR_SetBarra("000110")
			End If
		Else
			CRTBAR1.CR_SetBarra("000110")
		End If

	End Sub

	''' <summary>
	''' bEnquadraNivel stays True while SelectedIndex changes. Each item's number is the trimmed
	''' text after its first "-". An exact match picks that index. With bStepVariavel, the last item
	''' smaller than the value wins, but a value above the final item gives 0. Example: items 1000,
	''' 2000, 3000 give 2 for 2500, 0 for 3500 and 0 for 500.
	''' </summary>
	Private Sub sEnquadraNivel(ByVal pValor As String)

		Dim iI As Short
		Dim iNivel As Short

		bEnquadraNivel = True
		iNivel = 0

		' Blank input becomes "0", and a leading separator gets a "0" prefix (".5" becomes "0.5"),
		' so CDbl and Substring have text to work on.
		If pValor.Trim = "" Then pValor = "0"

		If pValor.Trim.Substring(0, 1) = "." Or pValor.Trim.Substring(0, 1) = "," Then pValor = "0" & pValor

		'** Pega numero de Niveis na Classe
		For iI = 1 To cbNiveis.Items.Count - 1

			If CDbl(pValor) = CDbl(VB.Trim(VB.Right(cbNiveis.Items(iI).ToString, VB6.Len6(cbNiveis.Items(iI).ToString) - VB.InStr(cbNiveis.Items(iI).ToString, "-")))) Then
				iNivel = iI
				Exit For
			ElseIf bStepVariavel Then
				If CDbl(pValor) > CDbl(VB.Trim(VB.Right(cbNiveis.Items(iI).ToString, VB6.Len6(cbNiveis.Items(iI).ToString) - VB.InStr(cbNiveis.Items(iI).ToString, "-")))) Then
					If iI = cbNiveis.Items.Count - 1 Then
						iNivel = 0
						Exit For
					Else
						iNivel = iI
					End If
				End If
			End If

		Next iI

		cbNiveis.SelectedIndex = iNivel
		lblNivel.Text = iNivel

		bEnquadraNivel = False

	End Sub

	Private Sub sBuscaTbSalRef()

		On Error GoTo Erro_BuscaTbSalRef

		' Both a cargo and a class are needed before the group's current reference table can be
		' looked up.
		If txCargo.Text = "" Then Exit Sub
		If lblClasse.Caption = "" Then Exit Sub

		grDistr.Rows = 1
		' The grid is emptied to one row, then sized by its height divided by 230.
		grDistr.Rows = grDistr.Height / 230

		If CR77Lib.oModObj.CR_fGetTabSalVigente(1, sCodGrupo, sCodTabRef, dDataVigRef, 0, "") Then
			' sCodTabRef is tested after the lookup; an empty code means the group has no current
			' reference table.
			If sCodTabRef = "" Then
				lblCodTabRef.Caption = ""
				lblTabRefVig.Caption = "Não há Tabela Salarial de Referência vigente para este Grupo"
			Else
				lblTabRefVig.Caption = "Vigência: " & dDataVigRef
				With oTabRef
					.CodEmpresa = CR77Lib.P_EmpCargo
					.CodGrupo = sCodGrupo
					.CodTabela = sCodTabRef
					.DataVigencia = dDataVigRef
					.TotalSet = False
					.MontaSet(crEnumTBRModoMontaSet.e0tbrSemDatas)

					' A Retorno of 0 means the table loaded: its labels are filled and option 0 is
					' selected through its click handler. Any other result disables the grid.
					If .Retorno = 0 Then
						lblCodTabRef.Caption = .CodTabela
						lblDenomTbRef.Caption = .Denominacao
						optTipo(0).Value = True
						Call optTipo_Click(0)
					Else
						grDistr.Enabled = False
					End If
				End With
			End If
		End If

Sai_BuscaTbSalRef:

		MousePointer = 0
		Exit Sub

Erro_BuscaTbSalRef:

		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Tabela Referência", 0)
		Resume Sai_BuscaTbSalRef

	End Sub

	''' <summary>
	''' Exits unless a reference table is shown and iNroNiveisRef is nonzero. It builds rows from
	''' the percentage indices that CarregaParametros puts into vIdxRTG around the centre salary,
	''' then marks the row holding txValor.
	''' </summary>
	Private Sub sMontaRTG()

		Dim iStack As New Stack(Of Integer)
		Dim I As Short
		Dim iLinhaCorr As Short
		Dim iPos As Short
		Dim iNroNiveis As Short
		Dim dCentro As Double
		Dim dValor As Double
		Dim idxValor As Double
		Dim vValores() As Double

		On Error Resume Next

		If lblCodTabRef.Caption = "" Then Exit Sub
		If iNroNiveisRef = 0 Then Exit Sub

		With grDistr
			.Rows = 0
			.Rows = grDistr.Height / 230
			.Col = 0
			.ColWidth(0) = 2170
		End With

		With oTabRef
			.CodEmpresa = CR77Lib.P_EmpCargo
			.CodGrupo = sCodGrupo
			.CodTabela = sCodTabRef
			iNroNiveis = .CarregaParametros(vIdxRTG)
		End With

		If iNroNiveis > 0 Then
			' The centre is the middle level of vFaixa. For 4 levels, 2.5 is rounded by VB's
			' half-to-even conversion to index 2.
			dCentro = vFaixa((1 + iNroNiveisRef) / 2)

			dValor = CDbl(txValor.Text)
			If C_Opcoes.RtgDecimal Then
				' The index is salary over centre in percent; 5500 against 5000 gives 110,00, or
				' 110 after the Fix(+0.5) rounding.
				lblIndiceRTG.Caption = VB6.Format6(dValor * 100 / dCentro, "#,##0.00", 0, 0)
			Else
				lblIndiceRTG.Caption = VB6.Format6(Fix(dValor * 100 / dCentro + 0.5), "#,##0", 0, 0)
			End If

			' The centre row uses the same rounding. 6 indices give 3.5, which becomes row 4.
			iLinhaCorr = CShort((1 + iNroNiveis) / 2)

			ReDim vValores(iNroNiveis)
			For I = 1 To iNroNiveis
				idxValor = vIdxRTG(I) / 100
				' Each band value is centre times index/100, rounded through Format6; index 90
				' with centre 5000 gives 4500.
				vValores(I) = VB6.Format6(dCentro * idxValor, "#,##0.00", 0, 0)
				VB6.DoEvents6()
			Next I

			With grDistr

				.Rows = iNroNiveis + 2
				.Row = 0
				.Col = 0
				.ColAlignment(0) = 2
				.Text = "Menos de " & VB6.Format6(vIdxRTG(1), "#,##0.00", 0, 0) & "%"
				.Col = 2
				.ColAlignment(2) = 7
				.Text = VB6.Format6(vValores(1), "#,##0.00", 0, 0)

				' Rows below the centre run from their own value to the next value minus 0.01.
				' Rows above run from the previous value plus 0.01 to their own value, so
				' neighbouring rows never overlap.
				For I = 1 To iLinhaCorr - 1
					.Row = I
					.Col = 0
					.ColAlignment(0) = 2
					.Text = "Min      " & VB6.Format6(vIdxRTG(I), "#,##0.00", 0, 0) & " %"
					.Col = 1
					.ColAlignment(1) = 7
					.Text = VB6.Format6(vValores(I), "#,##0.00", 0, 0)
					.Col = 2
					.ColAlignment(2) = 7
					.Text = VB6.Format6(vValores(I + 1) - 0.01, "#,##0.00", 0, 0)
					VB6.DoEvents6()
				Next I

				.Row = iLinhaCorr
				.Col = 0
				.ColAlignment(0) = 2
				.Text = "Centro 100,00 %"
				.Col = 1
				.ColAlignment(1) = 7
				.Text = VB6.Format6(vValores(iLinhaCorr), "#,##0.00", 0, 0)

				For I = iLinhaCorr + 1 To iNroNiveis
					.Row = I
					.Col = 0
					.ColAlignment(0) = 2
					.Text = "Max     " & VB6.Format6(vIdxRTG(I), "#,##0.00", 0, 0) & " %"
					.Col = 1
					.ColAlignment(1) = 7
					.Text = VB6.Format6(vValores(I - 1) + 0.01, "#,##0.00", 0, 0)
					.Col = 2
					.ColAlignment(2) = 7
					.Text = VB6.Format6(vValores(I), "#,##0.00", 0, 0)
					VB6.DoEvents6()
				Next I

				.Row = iNroNiveis + 1
				.Col = 0
				.Text = "Mais de    " & VB6.Format6(vIdxRTG(iNroNiveis), "#,##0.00", 0, 0) & " %"
				.Col = 1
				.ColAlignment(1) = 7
				.Text = VB6.Format6(vValores(iNroNiveis) + 0.01, "#,##0.00", 0, 0)

			End With

			'** Busca Posicao na tabela de Faixas
			If dValor > vValores(iNroNiveis) Then
				iPos = iNroNiveis + 1
				Call MarcaCelula(iPos, dValor)
			ElseIf dValor < vValores(1) Then
				iPos = 0
				Call MarcaCelula(iPos, dValor)
			Else
				For I = 1 To iNroNiveis
					If I = iLinhaCorr Then
						If dValor = vValores(I) Then
							iPos = I
							Call MarcaCelula(iPos, dValor)
						End If
					ElseIf I < iLinhaCorr Then
						If dValor >= vValores(I) And dValor < vValores(I + 1) Then
							iPos = I
							Call MarcaCelula(iPos, dValor)
						End If
					ElseIf I = (iLinhaCorr + 1) Then
						If dValor > vValores(I - 1) And dValor < vValores(I) Then
							iPos = I
							Call MarcaCelula(iPos, dValor)
						End If
					Else
						If dValor >= vValores(I - 1) And dValor < vValores(I) Then
							iPos = I
							Call MarcaCelula(iPos, dValor)
						End If
					End If
					VB6.DoEvents6()
				Next I
			End If
		End If

		' The grid always keeps at least 11 rows, even with few levels.
		If grDistr.Rows < 11 Then grDistr.Rows = 11

		MousePointer = 0

	End Sub

	''' <summary>
	''' Gives all four cells of the row the same highlight colour and writes the value,
	''' right-aligned, in column 3. Both grid builders call it with the row index they computed.
	''' </summary>
	Public Sub MarcaCelula(ByVal iLinha As Short, ByVal lValor As Double)

		With grDistr
			.Row = iLinha
			.Col = 0
			.CellBackColor = VBLibrary.VB6Support.FromOleColor6(&H80FFFF)

			.Col = 1
			.CellBackColor = VBLibrary.VB6Support.FromOleColor6(&H80FFFF)

			.Col = 2
			.CellBackColor = VBLibrary.VB6Support.FromOleColor6(&H80FFFF)

			.Col = 3
			.CellBackColor = VBLibrary.VB6Support.FromOleColor6(&H80FFFF)
			.ColAlignment(3) = 7
			.Text = VB6.Format6(lValor, "#,##0.00", 0, 0)
		End With

	End Sub

	Private Sub sMontaFaixas()

		Dim iStack As New Stack(Of Integer)
		Dim I As Short
		Dim iPos As Short
		Dim dValor As Double

		On Error Resume Next

		If lblCodTabRef.Caption = "" Then Exit Sub

		With grDistr
			.Rows = 0
			' This sizing uses the level count from the previous load, before CarregaNiveis
			' refreshes it.
			.Rows = iNroNiveisRef
			.ColWidth(0) = 2170
		End With

		With oTabRef
			.CodEmpresa = CR77Lib.P_EmpCargo
			.CodGrupo = sCodGrupo
			.CodTabela = sCodTabRef
			.DataVigencia = dDataVigRef
			' CarregaNiveis fills vFaixa with the upper limits for class sCodClasse and returns
			' the count. sMontaRTG depends on both.
			iNroNiveisRef = .CarregaNiveis(vFaixa, sCodClasse)
		End With

		If iNroNiveisRef > 0 Then

			With grDistr
				.Rows = iNroNiveisRef + 2

				For I = 1 To iNroNiveisRef

					.Row = I - 1
					.Col = 0
					.ColAlignment(0) = 2

					If I = 1 Then
						.Text = "Até"
						.Col = 2
						.ColAlignment(2) = 7
						.Text = VB6.Format6(vFaixa(I), "#,##0.00", 0, 0)
					Else
						.Text = "Entre"
						.Col = 1
						.ColAlignment(1) = 7
						.Text = VB6.Format6(vFaixa(I - 1) + 0.01, "#,##0.00", 0, 0)
						.Col = 2
						.ColAlignment(2) = 7
						.Text = VB6.Format6(vFaixa(I), "#,##0.00", 0, 0)
					End If

					VB6.DoEvents6()

				Next I

				.Row = iNroNiveisRef
				.Col = 0
				.Text = "Acima de"
				.Col = 1
				.ColAlignment(1) = 7
				.Text = VB6.Format6(vFaixa(iNroNiveisRef) + 0.01, "#,##0.00", 0, 0)

			End With


			dValor = CDbl(txValor.Text)

			' Values above the last limit go to the "Acima de" row and values up to the first go
			' to row 0.
			If dValor > vFaixa(iNroNiveisRef) Then
				iPos = iNroNiveisRef
				Call MarcaCelula(iPos, dValor)
			ElseIf dValor <= vFaixa(1) Then
				iPos = 0
				Call MarcaCelula(iPos, dValor)
			Else
				For I = 1 To iNroNiveisRef - 1
					If dValor > vFaixa(I) And dValor <= vFaixa(I + 1) Then
						iPos = I
						Call MarcaCelula(iPos, dValor)
					End If
					VB6.DoEvents6()
				Next
			End If

		End If

		If grDistr.Rows < 11 Then grDistr.Rows = 11

		MousePointer = 0

	End Sub

	Sub sMostraTela()

		On Error Resume Next

		' lfLoading is raised before any text box is filled, so the change handlers return early
		' during the load.
		MousePointer = 11

		lfLoading = True

		lblGrupo.Caption = ""
		lblClasse.Caption = ""

		With oSalPes
			.CodPessoa = lCodPessoa
			.MontaSet(CR77Lib.P_EmpCargo)

			' Retorno 1 shows message 183; any other nonzero result only sets lfErro.
			If .Retorno = 1 Then
				MousePointer = 0
				Call CR77Lib.oErr.CR_Msg(183, 16, "Busca")
				lfErro = True
			ElseIf .Retorno <> 0 Then
				MousePointer = 0
				lfErro = True
			Else
				txCargo.Text = .CodCargo
				' Loaded values are copied into the P_ variables as well as onto the form.
				' lLogSalario keeps the salary as it was loaded.
				P_crgCodCargo = txCargo.Text
				lblCargo.Caption = .CargoDenominacao & ""
				P_crgDenominacao = lblCargo.Caption
				lsCodSind = .CodSindicato
				iNroNivel = .NivelSalarial
				P_crgCodGrupoCd = .CodTabSalarial
				If iNroNivel > 0 Then lblNivel.Caption = iNroNivel
				txValor.Text = VB6.Format6(.ValorSalario, "#,##0.00", 0, 0)
				lNroRegistro = .NroRegistro
				lLogSalario = .ValorSalario

				' sBuscaDadosCargo runs before the trilha fields are copied from oSalPes.
				Call sBuscaDadosCargo()

				sCodCargoTrilha = .CodCargo
				sNomCargoTrilha = .CargoDenominacao
				vVlrSalarTrilha = .ValorSalario

				' *** Busca notas para aprovacao
				With oLogApr
					.CodPessoa = lCodPessoa
					.MontaSet()
					' Each note field is stored in four parts, which are joined back into one text
					' box.
					txLogPess.Text = .LogPessoal0 & .LogPessoal1 & .LogPessoal2 & .LogPessoal3
					txAvalDesemp.Text = .AvalDesemp0 & .AvalDesemp1 & .AvalDesemp2 & .AvalDesemp3
				End With

			End If

		End With

		lfLoading = False
		MousePointer = 0

	End Sub

	''' <summary>
	''' Builds the tree as root, then competence ("C" &amp; competence), then service ("S" &amp;
	''' competence &amp; service). A competence node is created only when the competence differs
	''' from the previous record, so records must arrive grouped by competence.
	''' </summary>
	Private Sub sBuscaProgramacao()

		Dim iCompet As Integer
		Dim sTitulos(3) As String
		Dim Nodeclick As VBLibrary.VB6Node

		On Error GoTo Erro_BuscaProgramacao

		MousePointer = 11

		sTitulos(0) = "Movimentação Vertical"
		sTitulos(1) = "Movimentação Horizontal"
		sTitulos(2) = "Alteração Salarial Direta"
		sTitulos(3) = "Reajuste Individual"

		With TVProg
			.Nodes.Clear()
			.Style = 7
			.Indentation = 2
			.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
			.ImageList = FMDI.ImageList1

			Nodeclick = .Nodes.Add(Nothing, 2, "Root", "Alterações Programadas", 0, 0)
			Nodeclick.Image = 6
			Nodeclick.Expanded = True
		End With

		iCompet = 0

		With oProgSal
			.CodPessoa = lCodPessoa
			.TotalSet = True
			.MontaSet()

			Do While .Retorno = 0
				If iCompet <> .Competencia Then
					' The format puts the last two digits after a slash. The node's image comes
					' from Executado of the first record in its group.
					Nodeclick = TVProg.Nodes.Add("Root", 4, "C" & .Competencia, VB6.Format6(.Competencia, "####\/0#", 0, 0), 0, 0)
					iCompet = .Competencia
					Nodeclick.Tag = .Competencia
					If .Executado = 1 Then
						Nodeclick.Image = 14
					Else
						Nodeclick.Image = 15
					End If
					Nodeclick.Expanded = True
				End If

				' CodServico indexes sTitulos, so only values 0 to 3 have a title.
				Nodeclick = TVProg.Nodes.Add("C" & .Competencia, 4, "S" & .Competencia & .CodServico, sTitulos(.CodServico), 0, 0)
				Nodeclick.Tag = .CodServico
				Nodeclick.Image = 9

				' The loop ends when LeProximo leaves Retorno nonzero.
				.LeProximo()
				VB6.DoEvents6()
			Loop
		End With

Sai_BuscaProgramacao:

		MousePointer = 0
		Exit Sub

Erro_BuscaProgramacao:

		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Programação", 0)
		Resume Sai_BuscaProgramacao

	End Sub
End Class
