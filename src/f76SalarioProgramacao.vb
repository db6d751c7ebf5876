' Schedules a future salary change for one person. The caller sets the CR_ properties and then
' calls CR_Exibe, which looks up the current job's group, class and vigent salary table through
' oCargoClasse, oModObj and oTabSal, fills the current-level combo and shows the form modally. The
' selected tab sets iServico, which picks the kind of change: a proposed job with level and salary
' (0), a new level on the current table (1), a typed salary (2), or a percentage or value
' readjustment repeated over several months (3). The PL1 picklist supplies the proposed job and
' the motive code, and choosing a job runs the proposed-job lookup that fills cbNiveis. Saving
' validates the inputs, copies current and proposed data into oProgSal and calls Salva, repeating
' it for the later months in the readjustment case.
Option Strict Off
Option Explicit On

Imports CR77LibVBGeral
Imports CR77LibForm
Imports VBLibrary
Imports CRLib80
Imports CRResMgr80
Imports CRLibFAD80
Imports CRCfgMgr80
Imports CRErro80
Imports CRSegMgr80

Friend Class f76SalarioProgramacao
    Inherits VB6Form

    ''' <summary>
    ''' Person and current-job data pushed in by the caller through the write-only CR_ properties;
    ''' all must be set before CR_Exibe, which reads them at once.
    ''' </summary>
    Private mCodPessoa As Integer
    Private mNomePessoa As String = ""
    Private mMatricula As Integer
    Private mCodCargoAtual As String = ""
    Private mNomeCargoAtual As String = ""
    ''' <summary>
    ''' Zero means no level: CR_Exibe then shows a blank caption instead of 0.
    ''' </summary>
    Private mNivelAtual As Short
    Private mSalarioAtual As Double
    Private mCodGrupoAtual As String = ""
    Private mCodGrupoProp As String = ""
    ''' <summary>
    ''' Lookup helpers shared by the current and proposed paths; each lookup overwrites their
    ''' company, job, group and table keys, so results are copied into the s* fields before the next
    ''' call.
    ''' </summary>
    Private oCargoClasse As New o76GrupoClasseCargo
    Private oTabSal As New o76TabelaSalarial
    ''' <summary>
    ''' Holds the record written by Salva; it is reused across saves, so its properties keep their
    ''' previous values unless the SALVA handler assigns them again.
    ''' </summary>
    Private oProgSal As New o76SalAltProgramada
    ''' <summary>
    ''' Kind of change being scheduled, 0 to 3, set only by SSTab1_Click and read by the SALVA
    ''' validations and record building.
    ''' </summary>
    Private iServico As Short
    ''' <summary>
    ''' The level combo click handlers act only while this is False.
    ''' </summary>
    Private lfLoading As Boolean
    ''' <summary>
    ''' Set in Form_Load from module option (2, 0); when True, PL1_Change refuses proposed jobs for
    ''' which CR_f76GetBenefGeralVincCargo returns False.
    ''' </summary>
    Private lfBenefPorCargo As Boolean
    Private fModoConsulta As Boolean

    'Dados do Cargo Atual
    Private sCodGrupoAtual As String = ""
    ''' <summary>
    ''' These and sCodGrupoAtual are filled by sBuscaDadosCargoAtual and copied into oProgSal as the
    ''' current side of every record; an empty group means no table lookup was done.
    ''' </summary>
    Private sCodClasseAtual As String = ""
    Private sCodTabelaAtual As String = ""
    Private sNomeTabelaAtual As String = ""
    ''' <summary>
    ''' Read after CR_fGetTabSalVigente returns, which fills it together with the table code.
    ''' </summary>
    Private dDataVigenciaAtual As Object

    'Dados do Cargo Proposto
    Private sCodGrupoProp As String = ""
    ''' <summary>
    ''' Proposed-job counterparts, filled by sBuscaDadosCargoProp after a picklist choice and
    ''' written into oProgSal only for service 0.
    ''' </summary>
    Private sCodClasseProp As String = ""
    Private sCodTabelaProp As String = ""
    Private dDataVigenciaProp As Object
    ''' <summary>
    ''' Passed to both vigent-table lookups, so current and proposed tables are resolved for the
    ''' same value.
    ''' </summary>
    Private mCodSindicato As String = ""

    Public cmdPList As VB6ControlArray(Of VB6CommandButton)
    Public optForma As VB6ControlArray(Of VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPList = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPList_001, cmdPList_000})
        optForma = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optForma_001, optForma_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property CR_CodPessoa() As Integer
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property

    Public WriteOnly Property CR_NomePessoa() As String
        Set(ByVal Value As String)
            mNomePessoa = Value
        End Set
    End Property

    Public WriteOnly Property CR_Matricula() As Integer
        Set(ByVal Value As Integer)
            mMatricula = Value
        End Set
    End Property

    Public WriteOnly Property CR_CodCargoAtual() As String
        Set(ByVal Value As String)
            mCodCargoAtual = Value
        End Set
    End Property

    Public WriteOnly Property CR_CodGrupoAtual() As String
        Set(ByVal Value As String)
            mCodGrupoAtual = Value
        End Set
    End Property

    Public WriteOnly Property CR_CodGrupoProp() As String
        Set(ByVal Value As String)
            mCodGrupoProp = Value
        End Set
    End Property

    Public WriteOnly Property CR_CodSindicato() As String
        Set(ByVal Value As String)
            mCodSindicato = Value
        End Set
    End Property

    Public WriteOnly Property CR_NomeCargoAtual() As String
        Set(ByVal Value As String)
            mNomeCargoAtual = Value
        End Set
    End Property

    Public WriteOnly Property CR_NivelAtual() As Short
        Set(ByVal Value As Short)
            mNivelAtual = Value
        End Set
    End Property

    Public WriteOnly Property CR_SalarioAtual() As Double
        Set(ByVal Value As Double)
            mSalarioAtual = Value
        End Set
    End Property

    ''' <summary>
    ''' Entry point once the CR_ properties are set: fills the status bar and current-job labels,
    ''' runs the current-job lookup, then shows the form with Show(1), so the call returns only
    ''' after the form closes.
    ''' </summary>
    Public Sub CR_Exibe()
        With Me.stBar
            .Panels.Item(1).Text = mMatricula
            .Panels.Item(2).Text = mNomePessoa
        End With

        lblCargoAtual.Caption = mCodCargoAtual & "-" & mNomeCargoAtual
        If mNivelAtual <> 0 Then
            lblNivelAtual.Caption = mNivelAtual
        Else
            lblNivelAtual.Caption = ""
        End If
        ' Example: 1234.5 is shown as 1,234.50 in an en-US locale.
        lblSalarioAtual.Caption = VB6Methods.Format6(mSalarioAtual, "#,##0.00", 0, 0)
        Call sBuscaDadosCargoAtual()
        Me.Show(1, Nothing)
    End Sub

    ''' <summary>
    ''' Resolves the current job's group and class, then its vigent salary table, and chooses the
    ''' starting tab: when the table set loads, tabs 2 and 3 are disabled, tab 0 is shown and the
    ''' current levels are loaded; when it fails, tabs 0 and 1 are disabled and tab 3 is shown. No
    ''' table or no group leaves the tabs as they are.
    ''' </summary>
    Private Sub sBuscaDadosCargoAtual()

        On Error GoTo ErrorHandler

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' Only group and class are cleared; an empty sCodGrupoAtual after LocalizaCargo is what
        ' routes to the no-group caption.
        sCodGrupoAtual = ""
        sCodClasseAtual = ""

        With oCargoClasse
            .CodEmpresa = P_EmpCargo
            .CodCargo = mCodCargoAtual
            ' The group filter is used only when a job may belong to several groups and the caller
            ' gave one; otherwise LocalizaCargo gets an empty group.
            If C_Opcoes.VincMultplGrupoCargo And mCodGrupoAtual <> "" Then
                .CodGrupo = mCodGrupoAtual
            Else
                .CodGrupo = ""
            End If

            .LocalizaCargo()
            If .Retorno = 0 Then
                sCodGrupoAtual = .CodGrupo
                sCodClasseAtual = .CodClasse
                lblGrupoAtual.Caption = sCodGrupoAtual & "-" & .Denominacao
                lblClasseAtual.Caption = sCodClasseAtual
            ' Retorno 2 goes straight to cleanup with no message and no labels changed; any other
            ' nonzero value leaves the group empty and ends at the no-group caption.
            ElseIf .Retorno = 2 Then
                GoTo SaidaOK
            End If
        End With

        ' cbNiveis belongs to the proposed side and stays disabled until sBuscaDadosCargoProp
        ' loads levels for a chosen job.
        Me.cbNiveis.Enabled = False

        If sCodGrupoAtual <> "" Then
            ' When the lookup returns False nothing below runs and the table and vigency labels
            ' keep their previous text.
            If oModObj.CR_fGetTabSalVigente(0, sCodGrupoAtual, sCodTabelaAtual, dDataVigenciaAtual, P_tbsParGbl4, mCodSindicato) Then ' 0=TABELA SALARIAL DE VENCIMENTOS
                If sCodTabelaAtual = "" Then
                    lblVigenciaAtual.Caption = "Não há Tabela Salarial vigente para este Grupo"
                Else
                    With oTabSal
                        .CodEmpresa = P_EmpCargo
                        .CodGrupo = sCodGrupoAtual
                        .CodTabela = sCodTabelaAtual
                        .DataVigencia = dDataVigenciaAtual
                        .TotalSet = False
                        ' Retorno 0 means the set loaded and Denominacao can be read.
                        .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)
                        If .Retorno = 0 Then
                            lblTabelaAtual.Caption = sCodTabelaAtual & "-" & .Denominacao
                            lblVigenciaAtual.Caption = "Vigência a partir de: " & VB6Methods.Format6(dDataVigenciaAtual, "dd/mm/yyyy", 0, 0)
                            SSTab1.TabEnabled(2) = False
                            SSTab1.TabEnabled(3) = False
                            SSTab1.Tab = 0
                            ' sCarregaNiveis repeats the same oTabSal setup itself, so it does not
                            ' rely on this MontaSet.
                            Call sCarregaNiveis()
                        Else
                            SSTab1.TabEnabled(0) = False
                            SSTab1.TabEnabled(1) = False
                            SSTab1.Tab = 3
                        End If

                    End With
                End If
            End If
        Else
            lblGrupoAtual.Caption = "Este Cargo não está associado a um Grupo de Atividades"
        End If

SaidaOK:

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        ' Any runtime error is shown and the pointer is still reset through SaidaOK.
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo Atual", 0)
        Resume SaidaOK
    End Sub

    ''' <summary>
    ''' Same lookup as sBuscaDadosCargoAtual for the job in txCargoProp, filling the proposed labels
    ''' and cbNiveis. txMVSalarioProp is enabled for typing only when the job has no group or its
    ''' group has no vigent table; otherwise the salary comes from the chosen level.
    ''' </summary>
    Private Sub sBuscaDadosCargoProp()
        On Error GoTo ErrorHandler
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        sCodGrupoProp = ""
        sCodClasseProp = ""
        Me.txMVSalarioProp.Enabled = False

        With oCargoClasse
            .CodEmpresa = P_EmpCargo
            .CodCargo = txCargoProp.Text
            ' Filters by the current group, matching the picklist, which in this mode lists only
            ' jobs of that group.
            If C_Opcoes.VincMultplGrupoCargo And mCodGrupoAtual <> "" Then
                .CodGrupo = mCodGrupoAtual
            Else
                .CodGrupo = ""
            End If
            .LocalizaCargo()
            If .Retorno = 0 Then
                sCodGrupoProp = .CodGrupo
                sCodClasseProp = .CodClasse
                lblClasseProp.Caption = sCodClasseProp
                lblGrupoProp.Caption = sCodGrupoProp & "-" & .Denominacao
            ElseIf .Retorno = 2 Then
                GoTo SaidaOK
            End If
        End With

        Me.cbNiveis.Enabled = False
        If sCodGrupoProp <> "" Then
            If oModObj.CR_fGetTabSalVigente(0, sCodGrupoProp, sCodTabelaProp, dDataVigenciaProp, P_tbsParGbl4, mCodSindicato) Then
                If sCodTabelaProp = "" Then
                    lblTabSalVig.Caption = "Não há Tabela Salarial vigente para este Grupo"
                    Me.txMVSalarioProp.Enabled = True
                Else
                    ' The date is concatenated with default conversion, unlike the dd/mm/yyyy
                    ' format used for the current table.
                    lblTabSalVig.Caption = "Vigência: " & dDataVigenciaProp
                    With oTabSal
                        .CodEmpresa = P_EmpCargo
                        .CodGrupo = sCodGrupoProp
                        .CodTabela = sCodTabelaProp
                        .DataVigencia = dDataVigenciaProp
                        .TotalSet = False
                        .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)
                        If .Retorno = 0 Then
                            lblTabSalProp.Caption = sCodTabelaProp
                            lblTabSalNome.Caption = .Denominacao
                            ' Retorno 1 shows message 253 and leaves the combo disabled; only 0
                            ' enables it.
                            .CarregaNiveis(Me.cbNiveis, sCodClasseProp)
                            If .Retorno = 1 Then
                                CR77Lib.oErr.CR_ExibeErros(253, "", 16, "Crítica", 1)
                            ElseIf .Retorno = 0 Then
                                Me.cbNiveis.Enabled = True
                                ' Index 0 is selected, but cbNiveis_Click skips it, so
                                ' lblNivelProp and the salary stay empty until another level is
                                ' picked.
                                Me.cbNiveis.ListIndex = 0
                            End If

                        End If
                    End With
                End If
            End If
        Else
            Me.txMVSalarioProp.Enabled = True
            lblGrupoProp.Caption = "Este Cargo não está associado a um Grupo de Atividades"
        End If

SaidaOK:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo Proposto", 0)
        Resume SaidaOK
    End Sub

    ''' <summary>
    ''' Rebuilds cbNiveisAtual from the current table and class; the combo is enabled only when
    ''' CarregaNiveis returns 0, with message 253 on Retorno 1.
    ''' </summary>
    Private Sub sCarregaNiveis()
        On Error GoTo ErrorHandler

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With Me.cbNiveisAtual
            .Clear()
        End With

        Me.cbNiveisAtual.Enabled = False
        With oTabSal
            .CodEmpresa = P_EmpCargo
            .CodGrupo = sCodGrupoAtual
            .CodTabela = sCodTabelaAtual
            .DataVigencia = dDataVigenciaAtual
            .TotalSet = False
            .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)
            If .Retorno = 0 Then
                .CarregaNiveis(Me.cbNiveisAtual, sCodClasseAtual)
                If .Retorno = 1 Then
                    CR77Lib.oErr.CR_ExibeErros(253, "", 16, "Crítica", 1)
                ElseIf .Retorno = 0 Then
                    Me.cbNiveisAtual.Enabled = True
                    Me.cbNiveisAtual.ListIndex = 0
                End If
            End If
        End With

SaidaOK:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
ErrorHandler:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carrega Níveis Atuais", 0)
        Resume SaidaOK
        Resume
    End Sub

    ''' <summary>
    ''' Resets every proposed-job field; called on load and when the job picklist button gets focus,
    ''' so a new pick never mixes with the old one.
    ''' </summary>
    Private Sub sLimpaTela()
        Me.txCargoProp.Text = ""
        Me.lblCargoProp.Caption = ""
        Me.lblGrupoProp.Caption = ""
        Me.lblClasseProp.Caption = ""
        Me.lblNivelProp.Caption = ""
        Me.lblTabSalProp.Caption = ""
        Me.lblTabSalNome.Caption = ""
        Me.lblTabSalVig.Caption = ""
        Me.txMVSalarioProp.Text = ""
        Me.cbNiveis.ListIndex = -1
        Me.cbNiveis.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies the picked level's ItemData into lblNivelProp and the text after the first hyphen
    ''' into the salary box. Example: "3 - 1.500,00" has 12 characters with the hyphen at 3, so
    ''' Right takes 9 and Trim leaves "1.500,00". Text without a hyphen gives InStr 0 and is copied
    ''' whole.
    ''' </summary>
    Private Sub cbNiveis_Click() Handles cbNiveis.Click
        If lfLoading = False Then
            If Me.cbNiveis.ListIndex > 0 Then
                lblNivelProp.Caption = cbNiveis.ItemData(cbNiveis.ListIndex)
                Me.txMVSalarioProp.Text = Trim(Strings.Right(Me.cbNiveis.Text, VB6Methods.Len6(Me.cbNiveis.Text) - InStr(Me.cbNiveis.Text, "-")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same extraction for the current-table levels, feeding lblMHNivel and txMHSalarioProp used by
    ''' service 1; here only index 0 is excluded.
    ''' </summary>
    Private Sub cbNiveisAtual_Click() Handles cbNiveisAtual.Click
        If lfLoading = False Then
            If Not (Me.cbNiveisAtual.ListIndex = 0) Then
                lblMHNivel.Caption = cbNiveisAtual.ItemData(cbNiveisAtual.ListIndex)
                Me.txMHSalarioProp.Text = Trim(Strings.Right(Me.cbNiveisAtual.Text, VB6Methods.Len6(Me.cbNiveisAtual.Text) - InStr(Me.cbNiveisAtual.Text, "-")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Configures PL1 for the button pressed and activates it; the result comes back through
    ''' PL1_Change with the same index.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Dim SQL As String = ""
        With PL1
            .Indice = Index
            Select Case Index
                Case 0 'Cargo Proposto
                    .Tipo = CRPLst80.crEnumTipoPickList.crLstComSelecao
                    .Titulo = "Cargos"
                    .Campo1 = "C.CodCargo"
                    .Campo2 = "C.Denominacao"
                    If Not C_Opcoes.VincMultplGrupoCargo Or mCodGrupoAtual = "" Then
                        ' Quotes in the company code are doubled so the literal stays intact.
                        .Sql = "CES_CARGO C WHERE C.CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND C.Habilitado=0"
                    Else
                        ' When a job may belong to several groups and a current group is known,
                        ' the list is narrowed by joining CES_CLASSE_CARGO on that group.
                        SQL = "CES_CARGO C, CES_CLASSE_CARGO CC WHERE C.CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND C.Habilitado=0"
                        SQL = SQL & " AND C.CodEmpresa=CC.CodEmpresa AND C.CodCargo=CC.CodCargo AND CC.CodGrupo = '" & Replace(mCodGrupoAtual, "'", "''") & "'"
                        .Sql = SQL
                    End If

                    ' With numeric job codes, ordering by the converted value puts 2 before 10
                    ' instead of the text order 10, 2; the conversion syntax follows
                    ' HSIS.BDClasse, and unknown classes fall back to TO_NUMBER.
                    If oModObj.CR_f76CodCargoNumerico Then
                        If HSIS.BDClasse = 0 Then 'Access
                            .SqlOrdCod = "ORDER BY Val(C.Codcargo) ASC"
                        ElseIf HSIS.BDClasse = 1 Then 'Oracle
                            .SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
                        ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then 'SQLServer
                            .SqlOrdCod = "ORDER BY Cast(C.Codcargo as int) ASC"
                        Else
                            .SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
                        End If
                    Else
                        .SqlOrdCod = "ORDER BY C.Codcargo ASC"
                    End If
                    .SqlOrdAlfa = "ORDER BY C.Denominacao ASC"

                Case 1 'Motivo
                    .Tipo = CRPLst80.crEnumTipoPickList.crLstComHistorico
                    .Sql = "HSTSALAR"

            End Select
            PL1.Ativa()
        End With
    End Sub

    ''' <summary>
    ''' Entering the job button clears the previous proposed data before a new pick.
    ''' </summary>
    Private Sub cmdPList_GotFocus(ByRef Index As Short)
        If Index = 0 Then
            Call sLimpaTela()
        End If
    End Sub

    ''' <summary>
    ''' Toolbar dispatcher by button Key: SAI unloads, SALVA validates and writes the scheduled
    ''' change, CANCELA resets the toolbar to the state set in Form_Load. Every exit through SaidaOK
    ''' hides the static message and restores the pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim AnoCompet As Short
        Dim MesCompet As Short
        Dim QtdeParcelas As Short
        Dim Contador As Short
        Dim Vezes As Double

        On Error GoTo ErrorHandler
        Select Case Button.Key
            Case "SAI"
                Call VB6Methods.Unload6(Me)
                Exit Sub
            Case "SALVA"
                'Críticas
                If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet) = "" Then
                    CR77Lib.oErr.CR_ExibeErros(130, "", 16, "Crítica", 1)
                    Me.txeCompet.SetFocus()
                    Exit Sub
                Else
                    ' The competence must pass CR_fValidaCompetencia; later code reads its first
                    ' four characters as year and its last two as month.
                    If (CR77Lib.oLib.CR_fValidaCompetencia(CType(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet), String)) = CRLib80.crEnumValCompetencia.CpCompetenciaErrada) Then
                        CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                        Me.txeCompet.SetFocus()
                        Exit Sub
                    End If
                End If
                If txCodMotivo.Text = "" Then
                    CR77Lib.oErr.CR_ExibeErros(184, "", 16, "Crítica", 1)
                    txCodMotivo.SetFocus()
                    Exit Sub
                End If
                ' Per-service checks: 1 needs a level from cbNiveisAtual, 2 a numeric typed
                ' salary, 3 a numeric factor and a positive count. Service 0 has no check here; a
                ' non-numeric txMVSalarioProp makes CDbl raise and the error handler reports it.
                If iServico = 1 Then
                    If Me.lblMHNivel.Caption = "" Then
                        CR77Lib.oErr.CR_ExibeErros(147, "", 16, "Crítica", 1)
                        Me.cbNiveisAtual.SetFocus()
                        Exit Sub
                    End If
                ElseIf iServico = 2 Then
                    If Not VB6Methods.IsNumeric6(Me.txASSalarioProp.Text) Then
                        CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
                        Me.txASSalarioProp.SetFocus()
                        Exit Sub
                    End If
                ElseIf iServico = 3 Then
                    If Not VB6Methods.IsNumeric6(Me.txRIPercValor.Text) Then
                        CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
                        Me.txRIPercValor.SetFocus()
                        Exit Sub
                    End If
                    'Se % < 1 atualiza para %+1
                    Vezes = CDbl(Me.txRIPercValor.Text)
                    If Vezes < 1 Then
                        Me.txRIPercValor.Text = CStr(1 + Vezes)
                    End If

                    If Not VB6Methods.IsNumeric6(Me.txNroVezes.Text) Then
                        CR77Lib.oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
                        Me.txNroVezes.SetFocus()
                        Exit Sub

                    Else
                        ' Zero and negative counts are refused; the count later drives the month
                        ' loop.
                        If Val(Me.txNroVezes.Text) <= 0 Then
                            CR77Lib.oErr.CR_ExibeErros(688, "", 16, "Crítica", 1)
                            Me.txNroVezes.SetFocus()
                            Exit Sub
                        End If
                    End If
                End If
                ' Fields common to every service, with readjustment form and value zeroed and
                ' Executado starting at 0.
                With oProgSal
                    .CodPessoa = mCodPessoa
                    .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet))
                    .CodServico = iServico
                    .CodEmpresa = P_EmpCargo
                    .CodCargoAtual = mCodCargoAtual
                    .CodGrupoAtual = sCodGrupoAtual
                    .CodClasseAtual = sCodClasseAtual
                    .CodTabelaAtual = sCodTabelaAtual
                    .VigTabelaAtual = dDataVigenciaAtual
                    .NroNivelAtual = mNivelAtual
                    .SalarioAtual = mSalarioAtual
                    .FormaDoReajuste = 0
                    .PercOuValorReajuste = 0
                    .CodMotivo = Me.txCodMotivo.Text
                    .Executado = 0

                    ' Any nonzero Retorno from Salva ends the save without the final toolbar
                    ' click.
                    If iServico = 0 Then
                        .CodCargoProposto = Me.txCargoProp.Text
                        .CodGrupoProposto = sCodGrupoProp
                        .CodClasseProposta = lblClasseProp.Caption
                        .CodTabelaProposta = sCodTabelaProp
                        .VigTabelaProposta = dDataVigenciaProp
                        ' Val of an empty caption gives level 0.
                        .NroNivelProposto = CShort(Val(lblNivelProp.Caption))
                        .SalarioProposto = CDbl(Me.txMVSalarioProp.Text)
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo SaidaOK
                        End If
                    Else
                        ' Services other than 0 clear the proposed job data; 1 takes level and
                        ' salary from the current-table combo, 2 uses level 0 and the typed
                        ' salary.
                        .CodCargoProposto = ""
                        .CodGrupoProposto = ""
                        .CodClasseProposta = ""
                        .CodTabelaProposta = ""
                        .VigTabelaProposta = ""
                        If iServico = 1 Then
                            .NroNivelProposto = CShort(Val(Me.lblMHNivel.Caption))
                            .SalarioProposto = CDbl(Me.txMHSalarioProp.Text)
                        ElseIf iServico = 2 Then
                            .NroNivelProposto = 0
                            .SalarioProposto = CDbl(Me.txASSalarioProp.Text)
                        End If
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo SaidaOK
                        End If
                    End If
                    ' Stores the readjustment form (0 for percentage, 1 for value) and factor with
                    ' salary 0, then repeats the record for the following months.
                    If iServico = 3 Then
                        .CodCargoProposto = ""
                        .CodClasseProposta = ""
                        .CodTabelaProposta = ""
                        .VigTabelaProposta = ""
                        .NroNivelProposto = 0
                        .FormaDoReajuste = IIf(Me.optForma(0).Value = True, 0, 1)
                        .PercOuValorReajuste = CDbl(Me.txRIPercValor.Text)
                        .SalarioProposto = 0
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo SaidaOK
                        End If

                        ' Example: month 11 with 3 installments yields month 12 and then month 1
                        ' of the next year; with 1 installment the loop does not run.
                        AnoCompet = CShort(Strings.Left(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet)), 4))
                        MesCompet = CShort(Strings.Right(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet)), 2))
                        QtdeParcelas = CShort(Me.txNroVezes.Text)

                        For Contador = 2 To QtdeParcelas
                            MesCompet = MesCompet + 1
                            If MesCompet > 12 Then
                                MesCompet = 1
                                AnoCompet = AnoCompet + 1
                            End If
                            ' "0#" pads the month to two digits so the rebuilt competence keeps
                            ' the year-month layout read above.
                            .Competencia = CInt(CStr(AnoCompet) & VB6Methods.Format6(MesCompet, "0#", 0, 0))
                            .Salva()
                            If .Retorno <> 0 Then
                                GoTo SaidaOK
                            End If
                            ' Keeps the form responsive while many months are saved.
                            VB6Methods.DoEvents6()
                        Next
                    End If
                End With
                ' Reached only when every Salva returned 0.
                Call CRTBAR1.CR_ClicaBotao(7)
            Case "CANCELA"
                Call CRTBAR1.CR_SetBarra("000220")

        End Select
SaidaOK:
        CR77Lib.oErr.CR_HideStaticMsg("")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
ErrorHandler:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume SaidaOK
    End Sub

    ''' <summary>
    ''' Centers the form, sets the toolbar and clears the proposed fields, then binds the three data
    ''' objects and PL1 to the shared HSIS connection and database class that every lookup and save
    ''' uses.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Dim lRetorno As Short
        setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        CR_s76CenterForm(Me)

        Call CRTBAR1.CR_SetBarra("000220")

        With stBar_Control
            .Width = CInt(Me.Width / 15 - 1)
        End With

        Call sLimpaTela()

        With oCargoClasse
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        With oTabSal
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        With oProgSal
            .BDConexao = HSIS.BDConexao
            .BDClasse = HSIS.BDClasse
        End With

        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
        End With

        lRetorno = -(CR77Lib.oFAD.CR_fGetOpcaoModulo(2, 0, CR77Lib.I_sArgRet))

        ' Empty or "0" turns the option off; any other returned text turns it on.
        If CStr(CR77Lib.I_sArgRet) = "" Or CStr(CR77Lib.I_sArgRet) = "0" Then
            lfBenefPorCargo = False
        Else
            lfBenefPorCargo = True
        End If

        Me.lblMotivo.Caption = ""
    End Sub

    ''' <summary>
    ''' Errors while releasing the lookup objects are ignored.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oCargoClasse = Nothing
        oTabSal = Nothing
    End Sub

    ''' <summary>
    ''' The label follows the option: percentage when optForma(0) is set, value otherwise; SALVA
    ''' maps the same choice to FormaDoReajuste 0 or 1.
    ''' </summary>
    Private Sub optForma_Click(ByRef Index As Short)
        If optForma(0).Value = True Then
            lblForma.Caption = "Percentual"
        Else
            lblForma.Caption = "Valor"
        End If
    End Sub

    ''' <summary>
    ''' Receives picklist results; Indice matches the index set in cmdPlist_Click, and a pick with
    ''' Status False changes nothing.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Habilita quando tem registro retornado
        If Status = True Then
            Select Case Indice
                Case 0 'Cargo Proposto
                    'verifica se cargo está habilitado para benef geral

                    If Not oModObj.CR_f76GetBenefGeralVincCargo(P_EmpBenef, P_EmpCargo, CStr(Val(PL1.Retorno1)), mCodPessoa) And lfBenefPorCargo Then
                        CR77Lib.oErr.CR_Msg(571, 16, "Crítica")
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                    txCargoProp.Text = PL1.Retorno1
                    lblCargoProp.Caption = PL1.Retorno2
                    ' Loads group, class, table and levels for the newly chosen job.
                    sBuscaDadosCargoProp()
                Case 1 'Motivo
                    Me.txCodMotivo.Text = PL1.Retorno1
                    Me.lblMotivo.Caption = PL1.Retorno2

            End Select
        End If
SaidaOK:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Tabs 0 to 2 map to the same service number and any other tab to 3.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If (SSTab1.Tab = (0)) Then
            iServico = 0
        ElseIf (SSTab1.Tab = 1) Then
            iServico = 1
        ElseIf (SSTab1.Tab = 2) Then
            iServico = 2
        Else
            iServico = 3
            ' Entering the readjustment tab resets the form to percentage and the count to 1,
            ' discarding earlier entries.
            optForma(0).Value = True
            Me.txNroVezes.Text = CStr(1)
        End If

    End Sub

    ''' <summary>
    ''' Each edit switches the toolbar to the same state string used by the other change handlers.
    ''' </summary>
    Private Sub txASSalarioProp_Change() Handles txASSalarioProp.Change
        Call CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Enter is swallowed and a typed period becomes a comma, so decimals are always typed with a
    ''' comma.
    ''' </summary>
    Private Sub txASSalarioProp_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If
        If KeyAscii = Asc(".") Then
            KeyAscii = Asc(",")
        End If
    End Sub

    Private Sub txCargoProp_Change() Handles txCargoProp.Change
        Call CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txMHSalarioProp_Change() Handles txMHSalarioProp.Change
        Call CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Same key mapping as txASSalarioProp_KeyPress.
    ''' </summary>
    Private Sub txMVSalarioProp_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If
        If KeyAscii = Asc(".") Then
            KeyAscii = Asc(",")
        End If
    End Sub

    ''' <summary>
    ''' Enter, comma and period are all dropped, so typed counts have no decimal part for CShort in
    ''' the month loop.
    ''' </summary>
    Private Sub txNroVezes_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If
        If KeyAscii = Asc(",") Then
            KeyAscii = 0
        End If
        If KeyAscii = Asc(".") Then
            KeyAscii = 0
        End If
    End Sub

    Private Sub txRIPercValor_Change() Handles txRIPercValor.Change
        Call CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Same key mapping as txASSalarioProp_KeyPress.
    ''' </summary>
    Private Sub txRIPercValor_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If
        If KeyAscii = Asc(".") Then
            KeyAscii = Asc(",")
        End If
    End Sub

End Class
