' Prints a salary-increase control report for a competence period typed as yyyy/mm, alongside the
' month before it. Form_Load fills the person-type combo, selects its first entry and prepares the
' report manager. The combo's Click handler and the masked box's LostFocus store the grouping code
' and the competence in form-level fields. The toolbar's IMPRIME button runs sImprime, which
' rereads the competence, checks it and works out the previous month. It then builds the report's
' selection formula and formulas, and errors go to the shared error display.
Partial Class f76CtrlSalarial
    Inherits VBLibrary.VB6Form
    Dim Sql As String = ""
    Dim Sqln As String = ""
    Dim lsDtCompet As String = ""
    Dim llCompetencia As Int32
    Dim dtInicio, dtFim As Object
    Dim mm, aa, dd As Int16
    Dim lsCodAgrupMat As String = ""
    Dim liTpPess As Int16
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private Sub sImprime()
        Dim ll_cont As Int16
        On Error GoTo TrataErro
        ' The competence is read again here, so a value typed without leaving the box is still
        ' used.
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

        If Trim(mskCompet.Text) = "" Then
            CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        ' The year is the first four characters. The month check below compares two-character
        ' strings, which orders correctly only because both sides have two digits.
        If Val(Microsoft.VisualBasic.Left(lsDtCompet, 4)) < 1900 Or Val(Microsoft.VisualBasic.Left(lsDtCompet, 4)) > 9999 Then
            CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        If Microsoft.VisualBasic.Right(lsDtCompet, 2) < "01" Or Microsoft.VisualBasic.Right(lsDtCompet, 2) > "12" Then
            CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        aa = Val(Microsoft.VisualBasic.Mid(lsDtCompet, 1, 4))
        mm = Val(Microsoft.VisualBasic.Mid(lsDtCompet, 5, 2))
        ' This derives the previous period. For example, 202401 gives aa=2023 and mm=12, so the
        ' period is 202312, while 202405 gives 202404.
        If mm = 1 Then
            mm = 12
            aa -= 1
        Else
            mm -= 1
        End If
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        Sql = ""
        ' When general emission is unchecked, rows are limited to the logged-in company. When it
        ' is checked, no company filter is added.
        If chkEmissaoGeral.Value = 0 Then
            Sql = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND"
        End If
        Sql = Sql & " (" & "{FICHAFINANC_HEADER.fihDataCompet} = " & llCompetencia
        ' Format6 with "0#" pads the month to two digits, so aa and mm join into a yyyymm value
        ' comparable with fihDataCompet.
        Sql = Sql & " OR " & "{FICHAFINANC_HEADER.fihDataCompet} = " & aa & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & ")"
        If liTpPess = 2 Then
            Sql = Sql & " AND {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & lsCodAgrupMat & "'"
        End If

        Report1.SelectionFormula = Sql
        ' The report receives both periods as formulas CompetAtu and CompetAnt in slots 1 and 2.
        Report1.SetFormula("CompetAtu=" & llCompetencia, 1)
        Report1.SetFormula("CompetAnt=" & aa & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0), 2)
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcctas", False, 0)

        ' A False result shows the report manager's own error code and message instead of raising
        ' an error.
        If Not Report1.Action(1) Then
            ll_cont = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

Saida:
        VisualBasic6_Support.Screen6.MousePointer = 0
        Exit Sub

TrataErro:
        ' After the error is shown, Resume Saida restores the mouse pointer before leaving.
        ll_cont = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        CR77Lib.oProgresso.CR_Termina()
        Resume Saida

    End Sub
    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        Dim ls_Agrupador As String = ""
        If cbTpPess.ListCount = 0 Then
            lsCodAgrupMat = ""
            Exit Sub
        End If
        If cbTpPess.List(cbTpPess.ListIndex) = "TODOS" Then
            liTpPess = 1
        Else
            liTpPess = 2
            ls_Agrupador = cbTpPess.Text
            ' The grouping key is the text before the first hyphen of the chosen entry.
            ' lsCodAgrupMat is handed to the lookup with it and later used in sImprime's filter.
            ls_Agrupador = Microsoft.VisualBasic.Left(ls_Agrupador, (InStr(ls_Agrupador, "-")) - 1)
            Call CR77Lib.oFAD.CR_fGetAgrupMatricula(ls_Agrupador, lsCodAgrupMat)
        End If
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Top = 2000
        Left = 4000
        'por padrao mostra titulo
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        'define quais botoes serao exibidos
        CRTBAR1.CR_SetBarra("0000001")
        'incializa combos
        CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPess, 5)
        cbTpPess.ListIndex = 0
        'Prepara Report1
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Controle do Aumento Salarial")
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The yyyy/mm mask is applied each time the box gains focus.
        mskCompet.Mask = "####\/##"
    End Sub
    Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub
End Class
