' Runs the scheduled salary changes for one period. Loading the form creates the processing object
' with the session's database connection and raises a shared counter of active processes. The
' process button checks the period, sets the company and period on that object and runs it.
' Unloading lowers the counter.
Imports ADODB
Friend Class f76SalarioProgProcessa
    Inherits VBLibrary.VB6Form

    'DISPARA O PROCESSAMENTO DAS ALTERACOES PROGRAMADAS
    Dim oProgSal As o76SalAltProgramada

    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        ' A True result counts as a failed check, so processing stops and focus goes back to the
        ' period field.
        If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)) Then
            CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If
        ' Depends on Form_Load having created oProgSal first.
        With oProgSal
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            .ProcessaAlteracoes()
            ' A return of 1 shows the collected errors.
            If .Retorno = 1 Then _
                CR77Lib.oErr.CR_ExibeErros(669,,,"Processamento")
        End With

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        If Button.Key = "SAI" Then
            VBLibrary.VB6Methods.Unload6(Me)
        ElseIf Button.Key = "IMPRIME" Then
            f76RelSalProgramado.Show(0, Nothing)
        End If

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Me.Top = 45 : Me.Left = 45
        Me.Icon = CR77LibView.FMDI.Icon

        CRTBAR1.CR_SetBarra("0000001")
        oProgSal = New o76SalAltProgramada
        With oProgSal
            .BDConexao = CR77LibLogin.HSIS.BDConexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With
        ' Paired with the decrement in Form_Unload, so each open form adds exactly one.
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
    End Sub

    Private Sub txeCompet_Change() Handles txeCompet.Change

        ' Processing can start only when a period has been typed.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) = "" Then
            cmdProcessa.Enabled = False
        Else
            cmdProcessa.Enabled = True
        End If

    End Sub
End Class
