Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VBRUN
Imports VBLibrary.MSFlexGridLib
Partial Friend Class f77VTApuracaoCusto
	Inherits VBLibrary.VB6Form
	
	Private Function fVtCompCed() As Short
		On Error GoTo TrataErro
		
		Dim oVTCed As oCompCed
		Dim vtRet As Short
		Dim iCont As Short
		
		fVtCompCed = False
		oVTCed = oCmpCed
		
		oVTCed.TpClassif = 2 'comissionador
		
		'Obter set de trabalho de composição
		oVTCed.MontaSetTot()
		If oVTCed.Retorno <> 0 Then
			Exit Function
		End If
		
		iCont = 0
		
		Do While oVTCed.Retorno = 0
			iCont = iCont + 1
			ReDim Preserve vtCodIndicEconomico(iCont) 'Codigo indicador Economico
			ReDim Preserve vtValorFacial(iCont) 'Valor da cota do indicador na data
			vtCodIndicEconomico(iCont) = oVTCed.CodIndicEconomico
			vtValorFacial(iCont) = oVTCed.ValorFacial
			Call oVTCed.LeProximo()
		Loop 
		
		'**********************************************
		'Desligar conexao
		'**********************************************
		oVTCed = Nothing
		fVtCompCed = CShort(False)
		
SaiFunc: 
		Exit Function
		
TrataErro: 
		vtRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Montagem Composição Cedular")
		Select Case vtRet
			Case 4 : Resume
			Case 5 : Resume Next
		End Select
		fVtCompCed = True
		Resume SaiFunc
	End Function
	
	Private Sub cbTpPess_Click() Handles cbTpPess.Click
		Dim sTxAux As String
		Dim iPos As Short
		
		On Error Resume Next
		sTxAux = ""
		
		sTxAux = cbTpPess.Text
		iPos = InStr(sTxAux, "-")
		sTipoPessoa = VB.Left(sTxAux, iPos - 1)
		
		iPos = oFAD.CR_fGetAgrupMatricula(sTipoPessoa, sCodAgrupMatr)
	End Sub
	
	Private Sub chkConfAprop_Click() Handles chkConfAprop.Click
		ApropOK = False
	End Sub
	
	Private Sub chkSomaMov_Click() Handles chkSomaMov.Click
		ApropOK = False
	End Sub
	
	Private Sub cmdAprop_Click() Handles cmdAprop.Click
		Dim PilhaPC As New Stack(Of Integer)
		Dim lRetorno, iRet, iRetP As Short
		Dim iCont As Short
		
		Dim oParam As oParamCalculo
		Dim sRes As Object
		
		oParam = New oParamCalculo
		sRes = Nothing
		
		On Error GoTo TrataErro
		
		Dim iDataVigIni, iDataVigFim As Integer
		'********************************
		'Validações
		'********************************
		If Not IsDate(txeDataInicio.Text) Then
			iRetP = oErr.CR_Msg(22, 64, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If
		If Not IsDate(txeDataFinal.Text) Then
			iRetP = oErr.CR_Msg(22, 64, "Crítica")
			txeDataFinal.SetFocus()
			Exit Sub
		End If
		'Não permitir períodos negativos
		If DateDiff("d", txeDataInicio.Text, txeDataFinal.Text) < 0 Then
			iRetP = oErr.CR_Msg(238, 64, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If
		'Não permitir mais de 2 meses de apuração
		If Year(CDate(txeDataFinal.Text)) = Year(CDate(txeDataInicio.Text)) And Month(CDate(txeDataFinal.Text)) = Month(CDate(txeDataInicio.Text)) Then
			'Um mês é permitido
		Else
			Dim sDataAux As Object
			sDataAux = DateAdd("m", 1, txeDataInicio.Text)
			If Year(CDate(txeDataFinal.Text)) = Year(CDate(sDataAux)) And Month(CDate(txeDataFinal.Text)) = Month(CDate(sDataAux)) Then
				'Um mês é permitido
			Else
				'Mostrar mensagem de erro
				MsgBox("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Crítica")
				txeDataFinal.SetFocus()
				Exit Sub
			End If
		End If
		
		iDataVigIni = CInt(CStr(Year(CDate(txeDataInicio.Text))) & Format(Month(CDate(txeDataInicio.Text)), "0#"))
		
		grCot.Clear()
		'A vigência obtida acima só será util se o usuário fornecer o mes e ano da competencia da folha
		'Mesmo que a data final do periodo seja diferente da data do fechamento da folha, definimos a data
		'do fechamento da folha anterior como a data útil para buscar o indicador econômico.
		Call sMontaCabec()
		oParam.BD = HSIS.BDConexao
		oParam.CodEmpresa = HSIS.CodEmpresa
		oParam.DataCompetencia = iDataVigIni
		oParam.ValidFolha = 0 'Não validar
		oParam.MontaSet()
		iCont = 1
		PilhaPC.Push(1) 'Vamos para 1
		GoTo ProxCmd
		
		'***************************************
Caixa1: 
		'***************************************
		iDataVigFim = CInt(CStr(Year(CDate(txeDataFinal.Text))) & Format(Month(CDate(txeDataFinal.Text)), "0#"))
		If iDataVigIni <> iDataVigFim Then
			'A data final do período é diferente de data de fechamento do mês, verificar indicador econômico para a data final do período
			Dim iAno As Short
			Dim iMes As Integer
			iAno = Year(CDate(txeDataInicio.Text))
			iMes = Month(CDate(txeDataInicio.Text))
			iMes = iMes + 1
			If iMes > 12 Then
				iMes = 1
				iAno = iAno + 1
			End If
			iDataVigFim = CInt(CStr(iAno) & Format(iMes, "0#"))
			
			oParam.CodEmpresa = HSIS.CodEmpresa
			oParam.DataCompetencia = iDataVigFim
			oParam.ValidFolha = 0 'Não validar
			oParam.MontaSet()
			
			PilhaPC.Push(2) 'Vamos para 2
		Else
			GoTo Caixa2
		End If
		
ProxCmd: 
		
		GoTo Cont002
		'Continua o fluxo em Caixa1
		'***************************************
Caixa2: 
		'***************************************
		If iCont = 1 Then
			grCot.Row = 1 : grCot.Col = 1
			grCot.Text = "<tabela vazia>"
		End If
		grCot.Enabled = True
		SSTab1.TabEnabled(1) = True
		ApropOK = False
		
FimSub: 
		
		oParam = Nothing
		Me.MousePointer = MousePointerConstants.vbDefault
		Exit Sub
		
TrataErro: 
		iRetP = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		Select Case iRetP
			Case 5 : Resume Next
		End Select
		Resume FimSub
		
Cont002: 
		Do While oParam.Retorno = 0
			grCot.Row = iCont : grCot.Col = 0
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = Format(oParam.CodFolha, "0#\.0#")
			grCot.Col = 1
			grCot.CellAlignment = AlignmentSettings.flexAlignLeftBottom
			grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, oParam.CodFolha)
			iRet = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, oParam.CodFolha)
			grCot.Col = 2
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = ""
			grCot.Col = 3
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = Format(oParam.DtInicVigencia, "dd/MM/yyyy")
			grCot.Col = 4
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = Format(oParam.DtFimVigencia, "dd/MM/yyyy")
			grCot.Col = 5
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = C_fCaracFolhaLit(VB6SpecialMethods.ByVal6(oParam.CaracFolha), iRet)
			grCot.Col = 6
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = Format(oParam.DataCompetencia, "000#\/0#")
			grCot.Col = 7
			grCot.CellAlignment = AlignmentSettings.flexAlignCenterBottom
			grCot.Text = VBLibrary.VB6Methods.Format6(Mid(oParam.Reserva, 2, 4), "0#\.0#", 0, 0)
			iCont = iCont + 1
			If iCont > grCot.Rows - 1 Then
				grCot.Rows = iCont + 1
			End If
			Call oParam.LeProximo()
		Loop 
		
		If PilhaPC.Count = 0 Then
			'Simula o erro Err.Raise 3
			Err.Raise(3)
		End If
		Select Case PilhaPC.Pop()
			Case 1 : GoTo Caixa1
			Case 2 : GoTo Caixa2
		End Select
	End Sub
	
	'Array para guardar os dados da composição cedular
	
End Class
