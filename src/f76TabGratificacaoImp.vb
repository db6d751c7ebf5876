' Prints a report of GRATIFICACAO rows through the report manager held in Report1. Form_Load
' disables the second option when the table code or competence date is empty, and the toolbar's
' IMPRIME button calls sImprime. sImprime builds a print mask from the stored edit format and logs
' on with the shared connection settings. It then filters by company alone or also by table and
' validity date, passes the company name and mask as report formulas, and runs the report.
Imports CRRelMgr80

Partial Class f76TabGratificacaoImp
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Form_Load replaces this with a fresh instance each time the form loads.
    ''' </summary>
    Private Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
        Me.ObjectIsInitializing = False
    End Sub

    '------------------------------------------------------------------------------------------------'
	'-> Sub.: sImprime                                                                              '
	'------------------------------------------------------------------------------------------------'
	Private Sub sImprime()
		
        Dim varSelFormula As String = ""
        Dim varCont_form As Short
		Dim varMaskCBO_Imp As String = ""
        On Error GoTo L1
		
	
        ' A result above zero is treated as failure, so message 30 is shown and the form closes
        ' without printing.
        If oModObj.CR_fGetMascEdicao(11, "global", C_CES.P_crgCbomask, C_CES.P_crgCboFormat) > 0 Then
            Call oErr.CR_Msg(30, 16, "Crítica")
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
	
        ' Reads at most 30 characters and stops at the first space. @ becomes X, backslashes are
        ' dropped and other characters are copied, so "@@@.\-@@" gives "XXX.-XX". Past the end of
        ' a shorter format, Mid returns an empty string and nothing is added.
        For varCont_form = 1 To 30
            Dim myChar As String = Mid(C_CES.P_crgCboFormat, varCont_form, 1)
            If myChar <> " " Then
                If myChar = "@" Then
                    varMaskCBO_Imp = varMaskCBO_Imp & "X"
                ElseIf myChar = "\" Then
				Else
                    varMaskCBO_Imp = varMaskCBO_Imp & Mid(C_CES.P_crgCboFormat, varCont_form, 1)
				End If
			Else
				Exit For
			End If
		Next varCont_form
		
	
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

	
        If optOpc(0).Value Then
            ' Single quotes in the company code are doubled so the value stays inside the quoted
            ' literal.
            varSelFormula = "{GRATIFICACAO.gtfCodEmpresa} = '" & Replace(P_EmpTabSalar, "'", "''") & "'"
			
		Else
            varSelFormula = "{GRATIFICACAO.gtfCodEmpresa} = '" & Replace(P_EmpTabSalar, "'", "''") & "'"
            varSelFormula = varSelFormula & " and {GRATIFICACAO.gtfCodTabela} = '" & Replace(C_CES.P_gtfCodTabGtf, "'", "''") & "'"
            ' The competence date is split into year, month and day to build a Date(y,m,d) call in
            ' the formula.
            varSelFormula = varSelFormula & " and {GRATIFICACAO.gtfDataVigencia}=" & "Date(" & Year(CDate(C_CES.P_gtfDtCompetencia)) & "," & Month(CDate(C_CES.P_gtfDtCompetencia)) & "," & DateAndTime.Day(CDate(C_CES.P_gtfDtCompetencia)) & ")"
		
		End If
		
        Report1.SelectionFormula = varSelFormula
		
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("maskImpCBO= '" & varMaskCBO_Imp & "'", 1)
		
	
        Report1.ReportFileName = CR_f76MontaNomeExterno("rctabg", False, 0)
		
	
        ' A false result is shown with the manager's own error code and message.
        If Not (Report1.Action(1)) Then
            Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		
		End If

L0:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' A runtime error is shown, and control resumes at L0 so the hourglass pointer is reset.
L1:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0

	End Sub
	
	'------------------------------------------------------------------------------------------------'
	'-> Evento: CRTBAR1_Clicado                                                                     '
	'------------------------------------------------------------------------------------------------'
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo L0

		Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
			
            Case "IMPRIME"
                Call sImprime()
		End Select

        Exit Sub

L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub
	
	'-------------------------------------------------------------------------------------------------'
	'-> Evento: Load                                                                                 '
	'-------------------------------------------------------------------------------------------------'
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
		
	
        ' The filtered print needs both the table code and the date, so its option is disabled
        ' when either is empty.
        If C_CES.P_gtfCodTabGtf = "" Then
            optOpc(1).Enabled = False
		End If
		
        If C_CES.P_gtfDtCompetencia = "" Then
            optOpc(1).Enabled = False
        End If


        Report1 = New CRRelMgr80.CRGerenciadorRelatorios


        CR_s77SetRPreviewDim(Report1, "Tabelas de Gratificações")

    End Sub
	
	'--------------------------------------------------------------------------------'
	'-> Evento: UnLoad                                                                   '
	'--------------------------------------------------------------------------------'
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub

End Class
