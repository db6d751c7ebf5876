' Maintains Job ID records: lists them all in the grFilial grid and shows the selected record in
' the edit fields. Form_Load sets up the grid and gives oCadJobId its connection before
' sBuscaJobId reads the records. A grid click fills the key field and then calls sMostraJobId for
' the full record. The lfLoading flag is shared with the Change and Click handlers so that values
' filled in by code do not switch the toolbar to the edited state.
Imports CRSql80.CR_Sql
Imports CRSql80.C_CES
Imports CRRelMgr80
Imports CRHstSal80.CRHST
Imports CREmails.CR_Emails

Partial Friend Class f77CadJobId
	Inherits VBLibrary.VB6Form
	
	'----------------------------------------------------------*
	'Elab.	    : 06/06/2022                                |
	'Objetivo	: Form de cadastro de Job ID, classificando |
    '             a Finalidade dos cargos                   |
	'----------------------------------------------------------*

    Private Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios
    Private oCadJobId As New o77CadJobId
	
	Private lfModoEdicao As Short 'SE FOR 0 NÃO SALVA AO SAIR, SE FOR 1 SALVA - FICA EM 0 QUANDO SAI SEM SALVAR
	
	''' <summary>
	''' While True, the text and checkbox handlers return early, so values set by code do not change
	''' the toolbar.
	''' </summary>
	Private lfLoading As Boolean
	
	Private lsUsrPrivInd As String = "" 'recupera indicação do privilégio

    Private fLoading As Boolean 'Se Loading, não faz os Selects (.Text = 1 por ex)
    Private fModoSelecao As Boolean
    Private fModoExibe As Boolean
    Private iCodigo, iDefende As Short

    Private tabela As String = ""
    Private Sql As String = ""

    Public Event Selecao(ByVal JobId As o77CadJobId)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Fills the grid by reading every record. MontaSet with TotalSet True opens the full set, and
    ''' LeProximo moves to the next record until Retorno is no longer 0.
    ''' </summary>
    Private Sub sBuscaJobId()
        On Error GoTo erroRotina

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With Me.grFilial
            .Rows = 1
            ' Clears the old rows and then sizes the grid to its height at 230 per row. A height
            ' of 2300 gives 10 rows: the header in row 0 and data in rows 1 to 9.
            .Rows = .Height / 230
        End With

        Dim i As Short

        With oCadJobId
            .TotalSet = True
            .MontaSet()
            i = 1
            Do While .Retorno = 0
                With Me.grFilial
                    .Row = i
                    .Col = 0
                    .ColAlignment(0) = 5
                    .Text = CStr(oCadJobId.CodigoJobId) 'CODIGO

                    .Col = 1
                    .ColAlignment(1) = 2
                    .Text = oCadJobId.Denominacao 'Nome

                    .Col = 2
                    .ColAlignment(2) = 2
                    .Text = oCadJobId.Descricao1

                    .Col = 3
                    .ColAlignment(3) = 5
                    If oCadJobId.ExtraHourControl = 1 Then
                        .Text = "Sim"
                    Else
                        .Text = "Não"
                    End If
                    i = i + 1
                    ' The grid grows one row at a time. In the 10-row example, writing row 9 makes
                    ' i equal 10, so Rows becomes 11 before the next record.
                    If i > (.Rows - 1) Then .Rows = i + 1
                End With

                .LeProximo()
                ' Lets the form repaint and handle input while a long set is read.
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With

sai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

erroRotina:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)

        Resume sai
    End Sub

    Private Sub chkExtraHourControl_Click() Handles chkExtraHourControl.Click
        ' Ignores clicks caused by sMostraJobId or sLimpaTela setting the checkbox value.
        If lfLoading = True Then
            Exit Sub
        End If
        CRTBAR1.CR_SetBarra("2221102")
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
		On Error GoTo erroRotina
		
		Me.Icon = CR77LibView.FMDI.Icon
		Me.Left = 45
		Me.Top = 45
		
		Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("1222201")
		
		lsUsrPrivInd = C_CES.C_Priv.Cargos
		
		lfModoEdicao = 0
		
		With Me.grFilial
			.Cols = 4
			.Rows = .Height / 230
			.Row = 0
			.FixedAlignment(0) = 4 'Centralizado
            .FixedAlignment(1) = 4
			.FixedAlignment(2) = 4
			.FixedAlignment(3) = 4
			.ColWidth(0) = 1000
			.ColWidth(1) = 2340
			.ColWidth(2) = 3000
            .ColWidth(3) = 1410
            .Col = 0
            .Text = "Job Id"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "Descrição"
            .Col = 3
            .Text = "Extra Hour Control"
		End With
		
		Me.Show()
			
		' The connection must be assigned before the first MontaSet in sBuscaJobId.
		oCadJobId.BDConexao = CR77LibLogin.HSIS.BDConexao
		oCadJobId.BDClasse = CR77LibLogin.HSIS.BDClasse
		
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Stays True after the list loads, so no edit is flagged until a record is shown through
        ' sMostraJobId.
        lfLoading = True
        Call sBuscaJobId()
        Exit Sub
erroRotina:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, tabela, 0)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        ' If toolbar button 6 is active and the user answers Yes to the prompt, the form clicks
        ' that button and cancels the close.
        If Me.CRTBAR1.CR_BotaoAtivo(6) Then
            If (CR77Lib.oErr.CR_Msg(1, 36, "Aviso") = vbYes) Then
                Me.CRTBAR1.CR_ClicaBotao(6)
                Cancel = True
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        oCadJobId = Nothing

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Reads one record by the code typed in txCodigoJobId, with TotalSet False. If the text cannot
    ''' be converted to Short, control goes to the error handler.
    ''' </summary>
    Private Sub sMostraJobId()
        On Error GoTo erroRotina

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With oCadJobId
            .CodigoJobId = CShort(Me.txCodigoJobId.Text)
            .TotalSet = False
            .MontaSet()

            ' When no record is found, the fields keep their old values and lfLoading keeps its
            ' current value.
            If .Retorno <> 0 Then
                GoTo sai
            Else
                ' The description is stored in six parts, and they are joined here into one text
                ' box.
                Me.txDescricao.Text = .Descricao1 & .Descricao2 & .Descricao3 & .Descricao4 & .Descricao5 & .Descricao6
                Me.txDenominacao.Text = .Denominacao
                Me.chkExtraHourControl.Value = CInt(.ExtraHourControl)
            End If
        End With
        ' The key is locked once a record is shown. lfLoading is cleared only here, so from now on
        ' user edits switch the toolbar.
        Me.txCodigoJobId.Enabled = False
        lfLoading = False
sai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

erroRotina:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca os Dados", 0)
        Resume sai
        Resume
    End Sub

    Private Sub grFilial_Click() Handles grFilial.Click
        With Me.grFilial

            .Col = 0

            ' An empty code cell marks a padding row beyond the data. The toolbar goes back to its
            ' initial state and nothing is loaded.
            If .Text = "" Then
                Call CRTBAR1.CR_SetBarra("1222201")
                GoTo NaoHaRegistro
            End If

            Me.txCodigoJobId.Text = .Text

            .Col = 1
            Me.txDenominacao.Text = .Text


            .Col = 0
            ' Highlights the whole row, from column 0 to the last column.
            .ColSel = .Cols - 1
            Call CRTBAR1.CR_SetBarra("2112101")

        End With
        ' Set before loading so that the Change events raised while filling the fields do not flag
        ' an edit.
        lfLoading = True
        Call sMostraJobId()
        Exit Sub
NaoHaRegistro:
    End Sub

    Private Sub grFilial_DblClick() Handles grFilial.DblClick
        With Me.grFilial

            .Col = 0

            If .Text = "" Then
                Call CRTBAR1.CR_SetBarra("1222201")
                GoTo NaoHaRegistro
            End If

            Me.txCodigoJobId.Text = .Text

            .Col = 1
            Me.txDenominacao.Text = .Text


            .Col = 0
            .ColSel = .Cols - 1


            ' A double-click does not load the record directly. It fires the toolbar's button 4
            ' with the row's code already in place.
            Call CRTBAR1.CR_ClicaBotao(4)


        End With
        Exit Sub
NaoHaRegistro:
    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If lfLoading = True Then
            Exit Sub
        End If

        Call CRTBAR1.CR_SetBarra("2221102")

    End Sub

    Private Sub txDescricao_Change() Handles txDescricao.Change
        If lfLoading = True Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2221102")

    End Sub

    Private Sub txCodigoJobId_KeyPress(ByRef KeyAscii As Short) Handles txCodigoJobId.KeyPress
        ' Swallows Enter, comma and period, so that the code stays a whole number for CShort in
        ' sMostraJobId.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = Asc(",") Or KeyAscii = Asc(".") Then KeyAscii = 0
    End Sub

    ''' <summary>
    ''' Clears the edit fields with lfLoading raised, so that the Change and Click handlers ignore
    ''' the clearing. The code field is left untouched.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        lfLoading = True

        lfModoEdicao = 0

        Me.txDescricao.Text = ""
        Me.txDenominacao.Text = ""
        Me.chkExtraHourControl.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

        lfLoading = False

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

End Class
