''' <summary>
''' Relatórios > Especiais: the special reports registered for the module (RELATORIO_ESPECIAL),
''' printed through the report manager for the current company.
''' </summary>
Friend Class f77DlgRelatEspecial
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' This list holds one report file per list item, in the same order, so a ListIndex also
	''' indexes this list.
	''' </summary>
	Private sArquivos As New List(Of String)

	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		lstRelat.Clear()
		sArquivos.Clear()
		Dim rs As ADODB.Recordset = CES_fExecSql(CR77LibLogin.HSIS.BDConexao,
			"SELECT rlsTitulo, rlsArquivo FROM RELATORIO_ESPECIAL WHERE rlsNroModulo = ? ORDER BY rlsTitulo", CR77LibLogin.HSIS.NroModulo)
		' The title and the file are appended together on each row, which keeps the two lists
		' aligned.
		Do While Not rs.EOF
			lstRelat.AddItem("" & rs.Fields("rlsTitulo").Value, -1)
			sArquivos.Add("" & rs.Fields("rlsArquivo").Value)
			rs.MoveNext()
		Loop
		' With no rows, printing is disabled and no item is selected.
		cmdImprime.Enabled = sArquivos.Count > 0
		If sArquivos.Count > 0 Then lstRelat.ListIndex = 0
	End Sub

	Private Sub cmdImprime_Click() Handles cmdImprime.Click
		If lstRelat.ListIndex < 0 Then Exit Sub
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		Try
			Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
			CR77LibRelats.CR_s77SetRPreviewDim(Report1, lstRelat.Text)
			Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
			Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)
			' The file comes from the parallel list at the selected index, not from the displayed
			' title.
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno(sArquivos(lstRelat.ListIndex), False, 0)
			If Report1.Action(1) = False Then
				CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
			End If
		Catch ex As Exception
			' An exception is reported, and execution still reaches the pointer reset after the
			' Try block.
			CR77Lib.oErr.CR_ExibeErros(Err.Number, ex.Message, 16, "Impressão", 0)
		End Try
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub cmdSai_Click() Handles cmdSai.Click
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
End Class
