' Copies one gratification table, picked by code and effective date, into a destination table with
' a new code, date and name, multiplying each value by the number typed in txPercent and rounding
' the result. The picklist PL1 fills either the source or the destination fields through
' PL1_Change. cmdReajusta_Click checks those fields, then drives oRjGrat through ExisteTabela,
' CriaTabela, MontaSet and a Salva/LeProximo loop. The same object's key properties switch between
' source and destination during that sequence. Form_Load must bind PL1 and oRjGrat to the HSIS
' connection first, and Load and Unload raise and lower the shared I_ProcGeracaoAtivo counter.
Option Explicit On
Imports VBRUN = VBLibrary.VBRUN
Imports VBLibrary.VB6Methods

Imports CRHstSal80

Friend Class f76TabGratificacaoReajuste
	Inherits VBLibrary.VB6Form
    Dim oHistSal As New CRHistoricoSalarial
    Dim oRjGrat As New o76TabGratReajuste
	''' <summary>
	''' Show with style 1 is modal, so this form waits until the rounding options form closes.
	''' </summary>
	Private Sub cmdOpcArredon_Click() Handles cmdOpcArredon.Click
        f76Arredondamento.Show(1, Nothing)
	End Sub
	''' <summary>
	''' Index travels to PL1.Indice and comes back in PL1_Change: 0 fills the source fields, 1 fills
	''' the destination fields. The query lists only tables of company P_EmpTabSalar.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)

        Dim wSql As String

        wSql = ""

        ' The hourglass is cleared in PL1_Change or PL1_TrapError, not here.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.Tipo = CRPLst80.crEnumTipoPickList.plPadrao
        PL1.Indice = Index
        PL1.Titulo = "Tabelas de Gratificações"
        PL1.Campo1 = "DISTINCT gtfCodTabela"
        PL1.Campo2 = "gtfDenominacao"
        PL1.Campo3 = "gtfDataVigencia"
        PL1.TituloCol3 = "Vigência"

        wSql = wSql & "GRATIFICACAO"
        wSql = wSql & " WHERE gtfCodEmpresa='" & P_EmpTabSalar & "'"

        PL1.Sql = wSql
        PL1.SqlOrdCod = " ORDER BY gtfCodTabela ASC"

        PL1.Ativa()
    End Sub
	Private Sub cmdReajusta_Click() Handles cmdReajusta.Click

        Dim Reajustada As Double
        Dim PercentualProg As Single
        Dim wAuxRetorno As Short
        Dim wContador As Integer
        Dim wSetProg As Short

        On Error GoTo Erro

        If txTabela.Text = "" Then
            CR77Lib.oErr.CR_Msg(328, vbOKOnly + vbCritical, "Crítica: Tabela Origem")
            Exit Sub
        End If
        If txCTabDest.Text = "" Then
            CR77Lib.oErr.CR_Msg(328, vbOKOnly + vbCritical, "Crítica: Tabela Destino")
            Exit Sub
        End If
        If Not IsDate6(txDtVigTbDest.Text) Then
            CR77Lib.oErr.CR_Msg(22, vbOKOnly + vbCritical, "Crítica: Tabela Destino")
            txDtVigTbDest.SetFocus()
            Exit Sub
        End If
        If Len6(txNTabDest.Text) = 0 Then
            CR77Lib.oErr.CR_Msg(14, vbOKOnly + vbCritical, "Crítica: Tabela Destino")
            txNTabDest.SetFocus()
            Exit Sub
        End If
        ' Only an identical code and date pair is refused, so a table can be copied onto itself
        ' under a new date. The texts are compared as typed, which is why PL1_Change formats the
        ' source date as dd/mm/yyyy.
        If (txTabela.Text = txCTabDest.Text) And (txVigTab.Text = txDtVigTbDest.Text) Then
            CR77Lib.oErr.CR_Msg(327, vbOKOnly + vbCritical, "Crítica")
            txDtVigTbDest.SetFocus()
            Exit Sub
        End If
        If Not IsNumeric6(txPercent.Text) Then
            CR77Lib.oErr.CR_Msg(177, vbOKOnly + vbCritical, "Crítica")
            txPercent.SetFocus()
            Exit Sub
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With oRjGrat
            .CodEmpresa = P_EmpTabSalar
            .CodTabela = txCTabDest.Text
            .DataVigencia = txDtVigTbDest.Text
            .Denominacao = txNTabDest.Text

            ' Retorno 0 means the destination already exists. The user must confirm, with No as
            ' the default, before CriaTabela runs.
            .ExisteTabela()
            If .Retorno = 0 Then
                If CR77Lib.oErr.CR_Msg(329, vbYesNo + vbQuestion + vbDefaultButton2, "Crítica") <> vbYes Then
                    GoTo FIM_Reajuste
                End If
            End If

            .CriaTabela()
            ' The key is switched back to the source so MontaSet reads the source rows.
            .CodTabela = txTabela.Text
            .DataVigencia = txVigTab.Text

            .MontaSet()
            If .Retorno = 1 Then
                GoTo FIM_Reajuste
            End If
            ' For example, 8 records give 12.5, so after the 4th record the progress bar shows 50.
            PercentualProg = (100 / .NroRegistros)

            wSetProg = 0
            wContador = 0
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

            wAuxRetorno = CR77LibView.CR_fSetProgresso("Reajuste das Gratificações", 2, "Reajustando... ", "", 0)
            Do While .Retorno = 0
                ' The factor is applied as is: 1,05 turns 200 into 210 before rounding with the
                ' mode and interval held in CR77Lib.
                Reajustada = (.ValorGratificacao * txPercent.Text)
                Reajustada = C_CES.C_fArredonda(Reajustada, CR77Lib.I_ModoArredonda, CR77Lib.I_IntervArredondam)

                ' Only the key fields are redirected to the destination. CodGratificacao and
                ' Denominacao keep the values of the source row just read.
                .CodEmpresa = P_EmpTabSalar
                .CodTabela = txCTabDest.Text
                .DataVigencia = txDtVigTbDest.Text
                .CodGratificacao = .CodGratificacao
                .Denominacao = .Denominacao
                .ValorGratificacao = Reajustada
                .Salva()
                ' If a save fails, Efetiva calls LimpaResiduo on the destination key, then the
                ' routine leaves without the success message.
                If .Retorno <> 0 Then GoTo Efetiva

                wContador = wContador + 1
                ' CShort rounds the percentage to the nearest whole step for the progress bar.
                wSetProg = CShort(wContador * PercentualProg)
                wAuxRetorno = CR77LibView.CR_fSetProgresso("Reajuste das Gratificações", 1, "Reajustando...", "Gratificação: " & .CodGratificacao, wSetProg)
                ' The loop ends when LeProximo sets Retorno to a nonzero value.
                .LeProximo()

                DoEvents6()
            Loop
        End With

        MsgBox6("Reajuste concluído!", MsgBoxStyle.Information, "Gratificações")

' Every exit path passes here, so the progress window and the cursor are always reset.
FIM_Reajuste:
        CR77Lib.CR_sResetProgresso()
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Reajuste de Gratificações")
        Resume FIM_Reajuste
Efetiva:
        With oRjGrat
            .CodEmpresa = P_EmpTabSalar
            .CodTabela = txCTabDest.Text
            .DataVigencia = txDtVigTbDest.Text
            .LimpaResiduo()
        End With
        GoTo FIM_Reajuste
	End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim wWhat As Object
        Dim wResp As Short

        On Error GoTo Erro

        ' Only SAI does anything. The other keys fall through to the cursor reset.
        wWhat = Button.Key
        Select Case wWhat
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "INCLUI"
            Case "EDITA"
            Case "EXCLUI"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"
        End Select

FIM_CRTBAR1_Clicado:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro:
        wResp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
        Resume FIM_CRTBAR1_Clicado
    End Sub
	Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        Me.Icon = CType(FMDI, VBLibrary.VB6Form).Icon
        Me.Top = 45
        Me.Left = 45

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        With PL1
            .DBConexao = HSIS.BDConexao
            .DBClasse = HSIS.BDClasse
        End With

        With oRjGrat
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        ' The rounding mode is set back to 0 each time the form loads.
        CR77Lib.I_ModoArredonda = 0
        ' Form_Unload decrements this counter, so the two must stay paired.
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

    End Sub
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
	End Sub
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        Dim wTipo As Short

        ' When no row is selected, the fields stay as they were.
        If Status = False Then
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        wTipo = Indice
        Select Case wTipo
            Case 0
                txTabela.Text = CStr(PL1.Retorno1)
                ' The date is written in the same form as the destination mask, so the comparison
                ' in cmdReajusta_Click works.
                txVigTab.Text = Format6(PL1.Retorno3, "dd/mm/yyyy", 0, 0)
                txTabNome.Text = CStr(PL1.Retorno2)
            Case 1
                txCTabDest.Text = CStr(PL1.Retorno1)
                txNTabDest.Text = CStr(PL1.Retorno2)
        End Select

FIM_PL1_Change:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
    End Sub
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
	Private Sub txDtVigTbDest_GotFocus() Handles txDtVigTbDest.GotFocus
        ' The mask is set on focus, so the field is typed as a date with slashes.
        txDtVigTbDest.Mask = "##/##/####"
	End Sub
	Private Sub txPercent_KeyPress(ByRef KeyAscii As Short) Handles txPercent.KeyPress
        ' Enter is swallowed, and a period (46) is turned into a comma (44), so the factor is
        ' always typed with a decimal comma.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
	End Sub
End Class
