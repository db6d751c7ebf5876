' Main MDI window of a salary-administration module: it loads the session, lets the user pick a
' company, routes menu and toolbar commands to child forms, and locks or unlocks the module.
' MDIForm_Load prepares connections, options and menus, leaving most menus disabled until
' cbEmpresa_Click accepts a company. sSetStatus is the single switch for the main menus and
' toolbar, and the lock paths (manual lock in mnuArqOpc_click and the idle check in Timer1_Timer)
' set it together with the "BLOQUEADO"/"ATIVO" text in status panel 3. The fields fModuloBloqueado
' and fErroCargaMDI decide in MDIForm_QueryUnload whether closing is refused, confirmed or allowed
' directly.
Option Explicit On

Partial Friend Class MDICSB

    Inherits VBLibrary.VB6MdiForm

    ''' <summary>
    ''' Set True only by the manual lock in mnuArqOpc_click and back to False on unlock or
    ''' successful load; while True, QueryUnload cancels every close attempt.
    ''' </summary>
    Dim fModuloBloqueado As Boolean
    ''' <summary>
    ''' Reset to False at the start of MDIForm_Load and set True on every aborted load path, so
    ''' QueryUnload lets a half-loaded window close without asking for confirmation.
    ''' </summary>
    Dim fErroCargaMDI As Boolean

    ''' <summary>
    ''' Construction only builds the controls; session and company setup happen later in
    ''' MDIForm_Load.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        mnuArqOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuArqOpc_000, mnuArqOpc_002, mnuArqOpc_003, mnuArqOpc_004, mnuArqOpc_006})
        mnuCadOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuCadOpc_000, mnuCadOpc_001, mnuCadOpc_003, mnuCadOpc_004, mnuCadOpc_006, mnuCadOpc_008, mnuCadOpc_009})
        mnuSalOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuSalOpc_000, mnuSalOpc_001, mnuSalOpc_002, mnuSalOpc_004, mnuSalOpc_005, mnuSalOpc_007, mnuSalOpc_008})
        mnuReajOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuReajOpc_000, mnuReajOpc_001, mnuReajOpc_002, mnuReajOpc_003})
        mnuVTOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuVTOpc_000, mnuVTOpc_002, mnuVTOpc_004, mnuVTOpc_005, mnuVTOpc_006, mnuVTOpc_007})
        mnuRelOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuRelOpc_000, mnuRelOpc_001, mnuRelOpc_002, mnuRelOpc_003, mnuRelOpc_004, mnuRelOpc_005, mnuRelOpc_006, mnuRelOpc_008})
        mnuCustomOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuCustomOpc_000})
        mnuAjuOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)(New VBLibrary.VB6Menu() {mnuAjuOpc_000, mnuAjuOpc_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Any nonzero pModo (callers pass -1) enables the module menus and every toolbar button, and 0
    ''' disables them. On Error Resume Next lets each remaining line run even if one control
    ''' reference fails.
    ''' </summary>
    Private Sub sSetStatus(ByVal pModo As Short)
        On Error Resume Next

        mnuArqOpc(2).Enabled = (pModo <> 0)
        mnuArqOpc(5).Enabled = (pModo <> 0)
        mnuCadastros.Enabled = (pModo <> 0)
        mnuSalarios.Enabled = (pModo <> 0)
        mnuValeTrans.Enabled = (pModo <> 0)
        mnuOpcoes.Enabled = (pModo <> 0)
        mnuRelat.Enabled = (pModo <> 0)
        mnuCustom.Enabled = (pModo <> 0)

        Dim I As Short

        ' Toolbar buttons are addressed from 1 to Count, so the loop visits each button once.
        For I = 1 To Toolbar.Buttons.Count Step 1
            Toolbar.Buttons(I).Enabled = (pModo <> 0)
        Next I

    End Sub

    ''' <summary>
    ''' Runs after a company is picked from the list; the company only becomes active when
    ''' CR_f77IniciaEmpresa succeeds, otherwise the status panel stays blank and the menus keep
    ''' their previous state.
    ''' </summary>
    Private Sub cbEmpresa_Click() Handles cbEmpresa.Click

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.stBar.Panels(2).Text = ""

        cbEmpresa.ListIndex = cbEmpresa.SelectedIndex

        ' The list text must contain a hyphen, as in "001 - Matriz": the code is the trimmed text
        ' before the first hyphen ("001") and the name is the trimmed text after it ("Matriz").
        HSIS.CodEmpresa = Trim(Strings.Left(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") - 1))
        HSIS.NomeEmpresa = Trim(Mid(cbEmpresa.Text, InStr(cbEmpresa.Text, "-") + 1))

        If (CR_f77IniciaEmpresa()) Then

            Me.stBar.Panels(2).Text = HSIS.CodEmpresa & "-" & HSIS.NomeEmpresa

            ' Stores the chosen company code in the local-machine registry under a SOFTWARE subkey
            ' that includes HSIS.VERSAO; the status returned in sReg is not examined.
            With oRegistry
                .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.HKEY_LOCAL_MACHINE
                .CR_PermanentKey = "SOFTWARE"
                .CR_SubKey = "Mitadex" & "\" & HSIS.VERSAO
                Dim sReg As Short
                sReg = .CR_GravaValor("UltimaSelecao", "Empresa", HSIS.CodEmpresa)

            End With

            ' oModObj and oAudit receive the new company before any access check or child form can
            ' use them.
            With oModObj
                .CR_NroWSAtual = HSIS.NroEstacao
                .CR_CodEmpresa = HSIS.CodEmpresa
                .CR_TipoRestricao = oSegMgr.CR_TipoRestricao(HSIS.CodEmpresa)
            End With

            oAudit.CR_aCodEmpresa = HSIS.CodEmpresa

            ' Menus are enabled first and then switched off again when C_fVerificaAcesso fails, so
            ' the access check has the final word.
            Call sSetStatus(-1)

            If Not (C_CES.C_fVerificaAcesso()) Then
                Call sSetStatus(0)
            End If

            fVerificaChaveCripto()

            Me.picSelEmp.Visible = False


            'SOLICITAÇÃO DE ALTERAÇÃO SALARIAL
            If (CR77Lib.oModObj.CR_fVerifSolicAltSalarial(CR77LibLogin.HSIS.CodEmpresa, 1) > 0) Then
                ' The first call, with 1, yields a count of pending requests; only a positive
                ' count raises the question, whose default button is No, and a Yes answer makes
                ' the second call with 2.
                If (VBLibrary.VB6Methods.MsgBox6("Existem solicitações de alteração salarial!" & vbNewLine & _
                           "Você deseja verificar a lista agora? A lista poderá ser verificada mais tarde através da rotina de solicitação de Alt. Salariais ou Tela de Aprovação.", _
                           vbYesNo + vbQuestion + vbDefaultButton2, "Aviso") = vbYes) Then
                    CR77Lib.oModObj.CR_fVerifSolicAltSalarial(CR77LibLogin.HSIS.CodEmpresa, 2)
                End If

            End If


        End If

        ' The hourglass set at the top is reset here on both the success and failure paths.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Closes the company picker without choosing and re-enables the toolbar button that reopens
    ''' it.
    ''' </summary>
    Private Sub cmdFecha_Click() Handles cmdFecha.Click
        Me.picSelEmp.Visible = False

        Me.Toolbar.Buttons("EMPRESA").Enabled = True
    End Sub

    ''' <summary>
    ''' Load order matters: the MDI is registered, menus start disabled, the connection is handed to
    ''' the access object, then initialization, update check, company list and option manager
    ''' follow. Any failed step jumps to L1, marking fErroCargaMDI, and the window is shown only
    ''' when all steps succeed.
    ''' </summary>
    Private Sub MDIForm_Load() Handles MyBase.Load
        On Error GoTo L0


        Call CR_s76SetMDI(Me)

        Me.WindowState = FormWindowState.Maximized

        fErroCargaMDI = False

        mnuArqOpc(4).Checked = HSIS.MostraTituloTBar

        Call sSetStatus(0)

        C_Main.oCESObj.BD = HSIS.BDConexao
        C_Main.oCESObj.TipoBanco = HSIS.BDClasse

        Dim fPrevInst As Short
        Dim fReturn2 As Short
        Dim sPath As String

        fPrevInst = VisualBasic6_Support.App6.PrevInstance

        ' Receives whether another instance is already running, the command line and the module
        ' number; a False result skips straight to L1.
        If (CR_f77Inicializa(fPrevInst, Command(), HSIS.NroModulo)) Then

            fReturn2 = CR_f77VerificaAtualizacao()

            ' Only 0 and 1 from the update check let loading continue; any other value aborts, for
            ' example -1 or 2.
            If fReturn2 < 0 Or fReturn2 > 1 Then
                GoTo L1
            End If

            sPath = String.Empty
            ' Module option 9/26 is read into sPath; the value "1" hides Toolbar_Button99, and any
            ' other value, including empty, leaves it visible.
            Call oFAD.CR_fGetOpcaoModulo(9, 26, sPath)

            If sPath.Trim() = "1" Then

                Me.Toolbar_Button99.Visible = False

            End If

            If (CR_f76CarregaEmpresasUsuario()) Then

                Call fBuscaChaveClienteNaMitadex()

                'Atualiza Observação do Produto
                Me.stBar.Panels(4).Text = "Versão: " & gVersaoLicenca.Replace("777", "800")

                VisualBasic6_Support.App6.HelpFile = CR77Lib.CR_f76SetCaminhoAjuda("CRCSB77.chm")

                Call setaHelpContextID(Me)

                fReturn2 = CR_f77CarregaCustomizacoes()

                ' The option manager receives connection, module, user and audit settings before
                ' CR_Inicializa; a False result aborts the load, and C_sCarregaOpcoes runs only
                ' after it has initialized.
                With C_CES.oOpcMgr
                    .CR_Conexao = HSIS.BDConexao
                    .CR_NroModulo = HSIS.NroModulo
                    .CR_NomeModulo = CR77Lib.CR_vModulo(HSIS.NroModulo).Nome
                    .CR_ClasseBD = HSIS.BDClasse
                    .CR_UserNivel = HSIS.UsrNivel
                    .CR_MostraTitulo = HSIS.MostraTituloTBar
                    .CR_NomeComputador = HSIS.NomeEstacao
                    .CR_UserID = UCase(HSIS.UsrNome)
                    .CR_AuditAtiva = HSIS.GeraTrilha
                    If Not (.CR_Inicializa()) Then GoTo L1
                End With

                Call C_CES.C_sCarregaOpcoes()

                ' Salary menu item 2 is shown only when the AprovReajuste option equals 1.
                If C_CES.C_Opcoes.AprovReajuste = 1 Then
                    mnuSalOpc(2).Visible = True
                Else
                    mnuSalOpc(2).Visible = False
                End If

                ' Cadastros item 8 and its neighbour mnuCadOpc_007 are shown only for CustomID
                ' "CST0003".
                If HSIS.CustomID = "CST0003" Then
                    mnuCadOpc_007.Visible = True
                    mnuCadOpc(8).Visible = True
                Else
                    mnuCadOpc_007.Visible = False
                    mnuCadOpc(8).Visible = False
                End If

                If HSIS.CustomID = "CST0248" Or HSIS.CustomID = "CST0281" Then
                    I_PacRelTime = 1
                Else
                    I_PacRelTime = 0
                End If

                ' When the DataAltOriginal option is on but the history table lacks that column,
                ' the user is only warned and loading carries on.
                If C_CES.C_Opcoes.DataAltOriginal = True Then
                    'verifica se o campo existe na tabela de histórico
                    If CR77Lib.oModObj.CR_f77ExisteColunaTabela("RGL_HISTORICO_SALARIAL", "DataAltOriginal") = False Then
                        MsgBox("Por favor, execute o serviço de atualização 828", 16, "Crítica")

                    End If
                End If

                fModuloBloqueado = False

                Me.stBar.Panels(3).Text = "ATIVO"

                ' Tag "D" marks the lock menu item as ready to lock; mnuArqOpc_click reads it to
                ' choose between locking and unlocking.
                Me.mnuArqOpc(3).Tag = "D"

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

                Me.Show()

                Exit Sub

                'Trata critica da carga da MDI
L0:
                ' Error handler target: after the message the code falls through to L1, so a
                ' runtime error during load also marks fErroCargaMDI.
                fReturn2 = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carga da MDI", 0)

            End If

        End If

L1:
        fErroCargaMDI = True

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault


    End Sub

    ''' <summary>
    ''' Cancel is a VB6-style Short: True becomes nonzero and stops the close, and the confirmation
    ''' result is passed through as is.
    ''' </summary>
    Private Sub MDIForm_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        If (fModuloBloqueado) Then
            VBLibrary.VB6Methods.MsgBox6("Desbloqueie o Módulo para encerrar!", MsgBoxStyle.Critical, "Aviso")
            Cancel = True
            Exit Sub

        ElseIf Not (fErroCargaMDI) Then
            Cancel = CR_f76ConfirmaEncerramento()

        End If

    End Sub

    ''' <summary>
    ''' On Error Resume Next keeps each cleanup step running even if an earlier one fails, for
    ''' example when the connection was never opened.
    ''' </summary>
    Private Sub MDIForm_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        CR_s77FechaCustomizacoes()

        HSIS.BDConexao.Close()

        HSIS.BDConexao = Nothing

        oOpcMgr = Nothing

    End Sub

    ''' <summary>
    ''' Index 0 opens the help file set during load; index 2 shows the session info form modally.
    ''' </summary>
    Private Sub mnuAjuOpc_click(ByRef Index As Short)

        Me.picSelEmp.Visible = False

        Select Case Index
            Case 0
                CR77LibHHelp.CR_s77ObtemAjuda(VisualBasic6_Support.App6.HelpFile)

            Case 2
                f77InfoSessao.Show(1)

        End Select

    End Sub

    ''' <summary>
    ''' Index values match the menu array suffixes: 0 company picker, 2 password change, 3 lock or
    ''' unlock, 4 toolbar-title toggle, 6 exit.
    ''' </summary>
    Private Sub mnuArqOpc_click(ByRef Index As Short)

        Select Case Index
            Case 0
                ' The company picker opens only when no child form is active, and the menus are
                ' disabled until a company is chosen again.
                If Me.ActiveForm Is Nothing Then
                    Me.picSelEmp.Visible = True
                    Call sSetStatus(0)
                Else
                    VBLibrary.VB6Methods.MsgBox6("Feche todas as telas para selecionar Empresa!", MsgBoxStyle.Critical, "Seleção")
                End If

            Case 2
                If oLogin.CR_TrocaSenha(HSIS.UsrNome) Then
                    oAudit.CR_Registra("Troca de Senha")
                End If

            Case 3
                ' Tag "D" means unlocked, so this branch locks; the lock is refused while any
                ' child form is open.
                If (CR77LibView.FMDI.mnuArqOpc(3).Tag) = "D" Then
                    If (Not CR77LibView.FMDI.ActiveForm Is Nothing) Then
                        VBLibrary.VB6Methods.MsgBox6("Feche todas as telas para bloquear o Módulo!", MsgBoxStyle.Critical, "Seleção")
                    Else

                        ' Disables the module menus plus items 0, 2 and 4, keeping only item 3
                        ' enabled with the unlock caption and tag "B", so unlocking is the only
                        ' file action left.
                        Call sSetStatus(0)
                        CR77LibView.FMDI.mnuArqOpc(0).Enabled = False
                        CR77LibView.FMDI.mnuArqOpc(2).Enabled = False
                        CR77LibView.FMDI.mnuArqOpc(4).Enabled = False

                        CR77LibView.FMDI.mnuArqOpc(3).Enabled = True
                        CR77LibView.FMDI.mnuArqOpc(3).Caption = "&Desbloqueia Módulo..."

                        CR77LibView.FMDI.mnuArqOpc(3).Tag = "B"
                        Me.picSelEmp.Visible = False
                        Me.Toolbar.Buttons("EMPRESA").Enabled = False

                        Me.stBar.Panels(3).Text = "BLOQUEADO"

                        fModuloBloqueado = True

                    End If

                Else

                    Dim sUser As CRLgnMgr80.CRPerfil
                    ' Unlock needs a profile with a non-empty user id; a Nothing or empty result
                    ' leaves the module locked with no message.
                    sUser = CR77LibLogin.oLogin.CR_LoginInterno(HSIS.UsrNome)

                    If sUser IsNot Nothing Then
                        If (sUser.CR_UserID <> "") Then
                            ' Menus are enabled and then cut back by the access check, mirroring
                            ' company selection, before the lock item returns to its "D" state.
                            Call sSetStatus(-1)
                            If Not C_CES.C_fVerificaAcesso() Then
                                Call sSetStatus(0)

                            End If


                            CR77LibView.FMDI.mnuArqOpc(3).Caption = "&Bloqueia Módulo..."
                            CR77LibView.FMDI.mnuArqOpc(3).Tag = "D"
                            CR77LibView.FMDI.mnuArqOpc(0).Enabled = True
                            CR77LibView.FMDI.mnuArqOpc(3).Enabled = True
                            CR77LibView.FMDI.mnuArqOpc(2).Enabled = True
                            CR77LibView.FMDI.mnuArqOpc(4).Enabled = True

                            fModuloBloqueado = False

                            Me.stBar.Panels(3).Text = "ATIVO"
                        End If

                    End If
                End If

            Case 4
                ' Toggles the check mark and copies it into HSIS.MostraTituloTBar, which
                ' MDIForm_Load and mnuOpcoes_Click read.
                Me.mnuArqOpc(4).Checked = Not Me.mnuArqOpc(4).Checked
                HSIS.MostraTituloTBar = Me.mnuArqOpc(4).Checked

            Case 6
                VBLibrary.VB6Methods.Unload6(Me)

        End Select

    End Sub

    ''' <summary>
    ''' Each index opens one registration form; indexes 2, 5 and 7 open nothing.
    ''' </summary>
    Private Sub mnuCadOpc_Click(ByRef Index As Short)
        On Error GoTo L0

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.picSelEmp.Visible = False

        Select Case Index
            Case 0
                f76Grupos.Show()
            Case 1
                f76CargoCadastro.Show()
            Case 3
                f76TabelaSalarial.Show()
            Case 4
                f76TabReferencia.Show()
            Case 6
                f76TabGratificacao.Show()
            Case 8
                f77CadJobId.Show()
            Case 9
                f77CadSolicAltSalarial.Show()
        End Select

' L0 is reached both after a normal Select and after an error; Err.Number is positive only in the
' error case, so errors alone go to CR_TrataErros.
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        If Err.Number > 0 Then Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Cadastros")


    End Sub

    Private Sub mnuCustomOpc_Click(ByRef Index As Short)

        Me.picSelEmp.Visible = False

        ' The Tag of the clicked custom item holds the identifier passed with the module number to
        ' the customization runner.
        Call CR_s77ExecutaCustomizacao(HSIS.NroModulo, CStr(Me.mnuCustomOpc(Index).Tag))


    End Sub

    ''' <summary>
    ''' After the options dialog closes, C_sCarregaOpcoes reloads the options so changes take effect
    ''' without restarting.
    ''' </summary>
    Private Sub mnuOpcoes_Click() Handles mnuOpcoes.Click

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oOpcMgr
            .CR_MostraTitulo = HSIS.MostraTituloTBar
            Dim fReturn2 As Short
            fReturn2 = .CR_Exibe()

        End With

        C_CES.C_sCarregaOpcoes()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' On Error Resume Next means a form that fails to open is skipped silently and the cursor is
    ''' still reset.
    ''' </summary>
    Private Sub mnuReajOpc_Click(ByRef Index As Short)

        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.picSelEmp.Visible = False

        Select Case Index
            Case 0
                f76ReajIndependente.Show()

            Case 1
                f76ReajTabSalarial.Show()

            Case 2
                f76ReajTabReferencia.Show()

            Case 3
                f76TabGratificacaoReajuste.Show()

        End Select

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault


    End Sub

    ''' <summary>
    ''' Report forms by index; index 7 opens nothing.
    ''' </summary>
    Private Sub mnuRelOpc_Click(ByRef Index As Short)

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.picSelEmp.Visible = False

        Select Case Index
            Case 0
                f76RelCargoSalarios.Show()

            Case 1
                f76ColabFaxSalImpNv.Show()

            Case 2
                f76EvolucaoSalarial.Show()

            Case 3
                f76ResumoSalarial.Show()

            Case 4
                f77HeadcountNv.Show()

            Case 5
                f76CtrlSalarial.Show()

            Case 6
                f76ResumoCargoSalario.Show()

            Case 8
                f77DlgRelatEspecial.Show()
        End Select

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault


    End Sub

    ''' <summary>
    ''' Salary forms by index; errors reach L0 and are reported under the "Reajustes" caption.
    ''' </summary>
    Private Sub mnuSalOpc_Click(ByRef Index As Short)

        On Error GoTo L0

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass


        Select Case Index
            Case 0
                f76FaixasSalariais.Show()

            Case 1
                f76ManutSalarialIndiv.Show()

            Case 2
                f76AprovSalarialIndiv.Show()
            Case 5
                f76SalarioProgProcessa.Show()

            Case 7
                ' Index 7 opens f77HistoricoSalarialNew only for CustomID "CST0139", otherwise
                ' f77HistoricoSalarial.
                If HSIS.CustomID <> "CST0139" Then
                    f77HistoricoSalarial.Show()
                Else
                    f77HistoricoSalarialNew.Show()
                End If

            Case 8
                f77EnquadramentoSalarial.Show()

        End Select

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        If Err.Number > 0 Then Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Reajustes")

        Exit Sub
        Resume

    End Sub

    ''' <summary>
    ''' Transport voucher forms by index; indexes 1 and 3 open nothing.
    ''' </summary>
    Private Sub mnuVTOpc_Click(ByRef Index As Short)

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.picSelEmp.Visible = False

        Select Case Index
            Case 0
                f76VTLinhasTransp.Show()

            Case 2
                f76VTLinhaIndividual.Show()

            Case 4
                f77VTUtilizacaoVale.Show()

            Case 5
                f76VTAquisicaoVale.Show()

            Case 6
                f77VTApuracaoCusto.Show()

            Case 7
                f76VTEntregaVale.Show()

        End Select

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Each tick measures input idle time, locks the module when a schedule restriction or the idle
    ''' limit applies, and once locked offers a login that restores everything. A tick that does not
    ''' lock an unlocked module always exits before the login part, so the login code runs only
    ''' while I_ModBloqInatRestAcesso is True.
    ''' </summary>
    Private Sub Timer1_Timer() Handles Timer1.Timer

        Dim stBarraOcios As LASTINPUTINFO
        ' cbSize must hold the structure length before GetLastInputInfo will fill it.
        stBarraOcios.cbSize = VBLibrary.VB6Methods.Len6(stBarraOcios)

        'https://msdn.microsoft.com/en-us/library/windows/desktop/ms646302(v=vs.85).aspx
        'evento adotado para indentificar usuários ociosos:
        'não sabemos quando foi a ultima movimentação realizada pelo usuário,
        'porém, a função GetLastInputInfo nos retorna a quantidade de milisegundos desde que em algum periférico (teclado/mouse)
        'foi identificada alguma ação. Se essa diferença for maior que o limite de ociosidade (M95) restringe-se a tela.

        CR77LibWAPI.GetLastInputInfo(stBarraOcios)
        ' Idle seconds are the tick count minus the last input time in milliseconds, divided by
        ' 1000 and rounded; for example 125400 ms gives 125.
        Dim tempo_ocioso As Integer = FormatNumber((CR77LibWAPI.GetTickCount() - stBarraOcios.dwTime) / 1000, 0)

        If (CR77Lib.I_ModBloqInatRestAcesso = False) Then

            ' I_TempoAnterior keeps the idle time seen on the last tick before locking and serves
            ' as the baseline tested after the lock.
            CR77Lib.I_TempoAnterior = tempo_ocioso

            ' The schedule check applies only when I_RestricaoHorario is 1 and UsrNivel is
            ' nonzero; a nonzero result from CR_f77VerificaRestrHorario locks at once, and 0 falls
            ' back to the idle-time test.
            If CR77Lib.I_RestricaoHorario = 1 And HSIS.UsrNivel <> 0 Then  'Bloqueia por RespHorario ou timeout

                If CR77Lib.oModObj.CR_f77VerificaRestrHorario(HSIS.UsrNome, CR77Lib.I_ProcGeracaoAtivo) = 0 Then
                    If CR77Lib.I_TempoMaxInatividade > 0 Then
                        ' I_TempoMaxInatividade is in minutes, so 10 means 600 idle seconds; 0 or
                        ' less turns the idle limit off.
                        If tempo_ocioso >= (CR77Lib.I_TempoMaxInatividade * 60) Then
                            oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    oAudit.CR_Registra("Módulo bloqueado por entrada em horário restrito")
                End If


            Else  'Verifica apenas timeout

                If CR77Lib.I_TempoMaxInatividade > 0 Then
                    If tempo_ocioso >= (CR77Lib.I_TempoMaxInatividade * 60) Then
                        oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If


            End If

            ' Locking disables the module menus, file items 0, 2, 3, 4 and 6, the company button,
            ' and every other visible form, leaving no route into the module except the login
            ' below.
            CR77LibView.FMDI.Timer1.Interval = 1000
            'Restringe as telas
            CR77Lib.I_ModBloqInatRestAcesso = True
            'Desativar opções do módulo
            Call sSetStatus(0)

            CR77LibView.FMDI.mnuArqOpc(0).Enabled = False
            CR77LibView.FMDI.mnuArqOpc(2).Enabled = False
            CR77LibView.FMDI.mnuArqOpc(3).Enabled = False
            CR77LibView.FMDI.mnuArqOpc(4).Enabled = False
            CR77LibView.FMDI.mnuArqOpc(6).Enabled = False
            Me.picSelEmp.Visible = False
            Me.Toolbar.Buttons("EMPRESA").Enabled = False


            Me.stBar.Panels(3).Text = "BLOQUEADO"

            Dim form_ As VBLibrary.VB6Form
            For Each form_ In VisualBasic6_Support.Forms6
                If form_.Visible = True And form_.Name <> Me.Name Then
                    form_.Enabled = False
                End If
            Next
        End If


        ' While I_ProcGeracaoAtivo is positive and idle time has not dropped below the stored
        ' baseline (no new input), the tick ends without asking for a login.
        If (CR77Lib.I_ProcGeracaoAtivo > 0 And tempo_ocioso >= CR77Lib.I_TempoAnterior) Then
            Exit Sub

        End If


        Dim sUser As CRLgnMgr80.CRPerfil
        ' A profile with a non-empty user id replaces the session user data, so a different user
        ' may take over the session when unlocking.
        sUser = CR77LibLogin.oLogin.CR_LoginInternoFlexivel(HSIS.UsrNome)

        If sUser IsNot Nothing Then
            If (sUser.CR_UserID <> "") Then
                HSIS.UsrNivel = sUser.CR_UserNivel
                HSIS.UsrNome = sUser.CR_UserID
                HSIS.UsrNomeNivel = sUser.CR_UserNomeNivel
                HSIS.UsrPrivilegioNivel = sUser.CR_UserPrivilegioNivel
                oAudit.CR_aUserID = UCase(HSIS.UsrNome)
                Call sSetStatus(-1)
                If Not C_CES.C_fVerificaAcesso Then
                    Call sSetStatus(0)
                End If

                CR77LibView.FMDI.mnuArqOpc(0).Enabled = True
                CR77LibView.FMDI.mnuArqOpc(3).Enabled = True
                CR77LibView.FMDI.mnuArqOpc(2).Enabled = True
                CR77LibView.FMDI.mnuArqOpc(4).Enabled = True
                CR77LibView.FMDI.mnuArqOpc(6).Enabled = True

                Me.stBar.Panels(3).Text = "ATIVO"

                Dim form_ As VBLibrary.VB6Form
                ' Re-enables every disabled form, then clears the lock flag and resets the
                ' baseline so the next tick starts measuring from the current idle time.
                For Each form_ In VisualBasic6_Support.Forms6
                    If form_.Enabled = False Then
                        form_.Enabled = True
                    End If
                Next
                CR77Lib.I_ModBloqInatRestAcesso = False
                CR77LibView.FMDI.Timer1.Interval = 1000
                CR77Lib.I_TempoAnterior = tempo_ocioso
                CR77Lib.oAudit.CR_Registra("Módulo desbloqueado")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Toolbar keys reuse the menu handlers with the matching index, so toolbar and menu share one
    ''' code path.
    ''' </summary>
    Private Sub Toolbar_ButtonClick(ByVal Button As VBLibrary.VB6Button) Handles Toolbar.ButtonClick

        Select Case Button.Key
            Case "SAI"
                mnuArqOpc_click(6)

            Case "EMPRESA"
                mnuArqOpc_click(0)

            Case "CALENDAR"

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                CR77Lib.I_dArgRet = CR77Lib.oCalend.CR_GetData("")
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

            Case "CALC"
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                ' The calculator is launched only when CR_f76Executando reports no running
                ' "Calculadora", so repeated clicks do not open copies.
                If Not (CR77LibWAPI.CR_f76Executando("Calculadora")) Then _
                Shell("calc.exe", AppWinStyle.NormalFocus, False)

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

            Case "AJUDA"
                mnuAjuOpc_click(0)

            Case "CARGO"
                mnuCadOpc_Click(1)

            Case "TABSALAR"
                mnuCadOpc_Click(3)

            Case "MANTINDIV"
                mnuSalOpc_Click(1)

            Case "HISTORICO"
                mnuSalOpc_Click(7)

            Case "VTLINHAS"
                mnuVTOpc_Click(0)

            Case "VTLININDIV"
                mnuVTOpc_Click(2)

            Case "GRAVATELA"
                CR77LibView.sAbreGravador()

        End Select

    End Sub

    Private Sub MDICSB_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        GetPosMonitor()
    End Sub

    Private Sub MDICSB_Resize() Handles Me.Resize
        GetPosMonitor()

        ' Setar imagem de fundo.
        Call CR_s76SetaImgFundo(HSIS.CustomID)
    End Sub

    ''' <summary>
    ''' With two or more screens, the window counts as being on the second monitor when its
    ''' horizontal centre passes the first screen's width: X 1800 and width 800 give 2200, above
    ''' 1920, so FMDINroTela is 1.
    ''' </summary>
    Private Sub GetPosMonitor()
        If Screen.AllScreens.Length >= 2 Then 'Possui mais que 1 monitor

            If Me.Location.X + Me.Size.Width \ 2 > Screen.AllScreens(0).Bounds.Width Then ' monitor 2

                FMDINroTela = 1
            Else

                FMDINroTela = 0
            End If
        Else
            FMDINroTela = 0 'monitor 1
        End If
    End Sub


End Class
