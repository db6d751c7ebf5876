' Lets the user pick a faixa table and one of its validity start dates, then returns both through
' the shared I_sCodTbFaixas and I_dDtVigTbFaixas fields. The optModo buttons set the company code
' that filters both picklist queries. cmdPlist_Click sets up PL1 for tables or dates and starts
' it, and PL1_Change writes each pick into the text boxes and turns the Continue button on or off.
' The table must be picked before the date, because the date query filters on the chosen table
' code. Cancelling or closing the window leaves I_sCodTbFaixas empty, which signals that nothing
' was chosen.
Option Strict Off
Option Explicit On


Partial Friend Class f76SelecaoTabFaixa
	Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Company code that filters both picklists; set only by optModo_Click, to either "000" or
    ''' HSIS.CodEmpresa.
    ''' </summary>
    Private sEmpTabela As String = ""
    Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optModo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_001, cmdPList_000})
        optModo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optModo_001, optModo_000})
        Me.ObjectIsInitializing = False
    End Sub

    '---------------------------------------------------------
    Private Sub cmdCancela_Click() Handles cmdCancela.Click
        '---------------------------------------------------------

        I_sCodTbFaixas = ""
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    '---------------------------------------------------------
    Private Sub cmdContinua_Click() Handles cmdContinua.Click
        '---------------------------------------------------------

        If txTbFx.Text = "" Then
            ' The checks run in order, so an empty table code reports message 13 before the date
            ' is examined.
            oErr.CR_Msg(13, 16, "Crítica")
        ElseIf Not VBLibrary.VB6Methods.IsDate6(txTbFxVig.Text) Then
            oErr.CR_Msg(22, 16, "Crítica")
        Else
            ' The results are stored before unloading; Unload6 is an unload from code, so
            ' QueryUnload keeps the code intact.
            I_dDtVigTbFaixas = txTbFxVig.Text
            I_sCodTbFaixas = txTbFx.Text

            VBLibrary.VB6Methods.Unload6(Me)
        End If
    End Sub


    Private Sub cmdPlist_Click(ByRef Index As Short)

        Dim Sql As String = ""

        ' The hourglass stays on until PL1_Change or PL1_TrapError restores the default pointer.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPListNormal

        PL1.Indice = Index
        Select Case Index
            Case 0
                'Tabela
                PL1.Titulo = "Tabelas"
                PL1.Campo1 = "tabCodTabela"
                PL1.Campo2 = "tabDenominacao"
                ' Doubling single quotes keeps a code such as O'X inside the SQL literal as
                ' 'O''X'.
                Sql = "TABELA_HEADER WHERE tabCodEmpresa='" & Replace(sEmpTabela, "'", "''") & "'"
                PL1.Sql = Sql
                PL1.SqlOrdCod = "ORDER BY tabCodTabela ASC"
            Case 1
                'Data vigencia
                PL1.Titulo = "Datas: " & txTbFx.Text
                ' DISTINCT is passed inside the column name given to the picklist, so each start
                ' date of the table appears only once.
                PL1.Campo1 = "DISTINCT tbfDtInicVigencia"
                PL1.Campo2 = "tbfDtFimVigencia"
                PL1.TituloCol1 = "Inínio Vigência"
                PL1.TituloCol2 = "Fim Vigência"
                Sql = "TABELA_FAIXA WHERE tbfCodEmpresa='" & Replace(sEmpTabela, "'", "''") & "'"
                Sql &= " AND tbfCodTabela = '" & Replace(txTbFx.Text, "'", "''") & "'"
                PL1.Sql = Sql
                PL1.SqlOrdCod = "ORDER BY tbfDtInicVigencia ASC"
        End Select

        PL1.Ativa()

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        Me.Top = (FMDI.Height - Me.Height) / 2
        Me.Left = (FMDI.Width - Me.Width) / 2

        optModo(0).Value = True
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)

    End Sub


    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        ' UnloadMode 1 means the unload was requested from code, as Continue does; any other
        ' cause, such as the window's close box, clears the code so the caller sees no selection.
        If UnloadMode <> 1 Then
            I_sCodTbFaixas = ""
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub

    Private Sub optModo_Click(ByRef Index As Short)

        ' Whichever button raised the event, option 0 selected gives "000" and option 1 selected
        ' gives the logged company's code.
        If Index = 0 Then
            If optModo(0).Value Then
                sEmpTabela = "000"
            Else
                sEmpTabela = HSIS.CodEmpresa
            End If
        Else
            If optModo(1).Value Then
                sEmpTabela = HSIS.CodEmpresa
            Else
                sEmpTabela = "000"
            End If
        End If

        ' Changing the company makes earlier picks invalid, so Continue stays off until a new date
        ' is picked.
        cmdContinua.Enabled = False

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '+------------------------------------------------------------------------------
        'Verifica evento Change
        '+------------------------------------------------------------------------------

        If Status = False Then
            cmdContinua.Enabled = False
        Else
            If Indice = 0 Then
                txTbFx.Text = PL1.Retorno1
                ' A new table needs a new start date, so Continua waits for the date pick.
                txTbFxVig.Text = ""
                cmdContinua.Enabled = False
                cmdPList(1).Enabled = True
                cmdPList(1).SetFocus()
            Else
                txTbFxVig.Text = PL1.Retorno1
                '
                If Trim(txTbFx.Text) <> "" And Trim(txTbFxVig.Text) <> "" Then
                    cmdContinua.Enabled = True
                End If
            End If
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        '+------------------------------------------------------------------------------
        'Verifica erros do picklist
        '+------------------------------------------------------------------------------
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        ' Resets the pointer set in cmdPlist_Click so the hourglass does not stay on after the
        ' error is shown.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
End Class
