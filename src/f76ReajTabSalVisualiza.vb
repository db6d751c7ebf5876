' Shows the salary readjustment log for the current company and readjustment code in a grid, and
' prints it as a report. Form_Load sets up the grid headers and the log object's connection.
' sMostraGrid then reads the log records in the order chosen by the option buttons and the cargo
' checkbox, writing one grid row per record. Changing either control rebuilds the grid. The
' lfMontando and lfRecarregar flags turn clicks that arrive during a fill into one later rebuild.
Partial Friend Class f76ReajTabSalVisualiza
	Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Log reader that sMostraGrid configures and walks record by record; its connection is set in
    ''' Form_Load and it is released on unload.
    ''' </summary>
    Private oLog As New o76LogReajuste
    ''' <summary>
    ''' Form_Load replaces this with a new instance before setting up its preview.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private lfMontando As Boolean 'se o grid está sendo montado
    Private lfRecarregar As Boolean 'se o grid deve ser montado de novo ao terminar
    ''' <summary>
    ''' Built in InitializeComponents from the two order buttons; element 0 gives the odd OrdemSet
    ''' values and element 1 the even ones.
    ''' </summary>
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_000, opOrdem_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Cargo ordering changes OrdemSet, so the grid is rebuilt.
    ''' </summary>
    Private Sub chkOrdCargo_Click() Handles chkOrdCargo.Click
        sMostraGrid()
	End Sub
	
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        ' From here on, any setup step that fails is skipped and loading goes on.
        On Error Resume Next
        Me.MousePointer = 11
        Me.Icon = FMDI.Icon
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)
        Me.Left = 45
        Me.Top = 45
        txCdIdent.Text = C_TabCodIdentReaj
        txDescr.Text = C_TabDescricao
        CRTBAR1.CR_SetBarra("0000002")
        With oLog
            .BDConexao = HSIS.BDConexao
            .BDClasse = HSIS.BDClasse
        End With
        With grDiss
            .Cols = 8
            ' Row count follows the grid height; for example, a height of 2300 gives 10 rows, and
            ' row 0 is the header.
            .Rows = CInt(grDiss.Height / 230)
            .FixedAlignment(0) = 4
            .FixedAlignment(1) = 4
            .FixedAlignment(2) = 4
            .FixedAlignment(3) = 4
            .FixedAlignment(4) = 4
            .FixedAlignment(5) = 4
            .FixedAlignment(6) = 4
            .FixedAlignment(7) = 4
            .ColWidth(0) = 1125
            .ColWidth(1) = 3200
            .ColWidth(2) = 2100
            .ColWidth(3) = 625
            .ColWidth(4) = 1315
            .ColWidth(5) = 625
            .ColWidth(6) = 1315
            .ColWidth(7) = 1315
            ' Row 0 holds the titles, and data starts at row 1 in sMostraGrid; columns 3 to 6 pair
            ' the previous level and value with the current ones.
            .Row = 0
            .Col = 0
            .Text = "Matr."
            .Col = 1
            .Text = "Nome"
            .Col = 2
            .Text = "Cargo"
            .Col = 3
            .Text = "N.Ant"
            .Col = 4
            .Text = "Valor"
            .Col = 5
            .Text = "N.Atu"
            .Col = 6
            .Text = "Valor"
            .Col = 7
            .Text = "%"
        End With
        sMostraGrid()
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        On Error Resume Next
        ' The user is asked only while toolbar button 6 is enabled; a Yes cancels the close and
        ' clicks that button instead.
        If CRTBAR1.CR_BotaoAtivo(6) Then
            If oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = -1
                CRTBAR1.CR_ClicaBotao(6)
            End If
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
        Me.MousePointer = 11
        oLog = Nothing
        Me.MousePointer = 0
    End Sub
	Private Sub sMostraGrid()
        On Error GoTo L1
        Dim CodCargo As String = ""
        Dim iCont As Short

        ' A call that arrives during a fill, through DoEvents6 below, only requests a rebuild and
        ' returns, so two fills never interleave.
        If lfMontando Then
            lfRecarregar = True
            Exit Sub
        End If
        lfMontando = True

        Me.MousePointer = 11
        With grDiss
            ' Setting Rows to 1 drops the old data rows before the height sets the row count
            ' again.
            .Rows = 1
            .Rows = CInt(grDiss.Height / 235)
        End With
        With oLog
            .CodEmpresa = HSIS.CodEmpresa
            'LER DADOS REAJUSTE
            'escolher ordem
            .CodIdentReaj = C_TabCodIdentReaj
            ' The option buttons give 1 or 2, and checking cargo ordering replaces that with 3 or
            ' 4; for example, the second button with the box checked gives 4.
            If opOrdem(0).Value Then
                .OrdemSet = 1
            Else
                .OrdemSet = 2
            End If

            If (chkOrdCargo.Value = System.Windows.Forms.CheckState.Checked) Then
                If opOrdem(0).Value Then
                    .OrdemSet = 3
                Else
                    .OrdemSet = 4
                End If
            End If

            .TotalSet = True

            .MontaSet()
            ' A nonzero Retorno after MontaSet shows a message and leaves the grid without data.
            If .Retorno Then
                oErr.CR_Msg(16, 16, "Visualização do Reajuste")
            Else
                CRTBAR1.CR_SetBarra("0022201")
                iCont = 1
                ' Retorno stays 0 while a record is current, and the loop ends once LeProximo
                ' makes it nonzero.
                Do While .Retorno = 0
                    grDiss.Row = iCont
                    grDiss.Col = 0
                    grDiss.ColAlignment(0) = 7
                    grDiss.Text = .NroMatricula
                    grDiss.Col = 1
                    grDiss.ColAlignment(1) = 2
                    grDiss.Text = .NomePessoa
                    grDiss.Col = 2
                    grDiss.ColAlignment(2) = 2
                    CodCargo = .CodCargo
                    grDiss.Text = oModObj.CR_f76GetNomeCargo(P_EmpCargo, CodCargo)
                    grDiss.Col = 3
                    grDiss.ColAlignment(3) = 4
                    grDiss.Text = .NivelAnterior
                    grDiss.Col = 4
                    grDiss.ColAlignment(4) = 7
                    grDiss.Text = Format6(.ValorAnterior, "#,##0.00", 0, 0)
                    grDiss.Col = 5
                    grDiss.ColAlignment(5) = 4
                    grDiss.Text = .NivelAtual
                    grDiss.Col = 6
                    grDiss.ColAlignment(6) = 7
                    grDiss.Text = Format6(.ValorAtual, "#,##0.00", 0, 0)
                    grDiss.Col = 7
                    grDiss.ColAlignment(7) = 7
                    grDiss.Text = Format6(.VarPercentual, "#,##0.00", 0, 0)
                    iCont = iCont + 1
                    ' Once the initial rows are full, the grid grows one row at a time: with 10
                    ' rows, after row 9 is filled iCont is 10 and Rows becomes 11.
                    If iCont > grDiss.Rows - 1 Then
                        grDiss.Rows = iCont + 1
                    End If
                    .LeProximo()
                    DoEvents6()
                Loop
            End If
        End With
L0:
        ' Reached after success or, through Resume, after an error, so the flag and the pointer
        ' are reset either way.
        lfMontando = False
        Me.MousePointer = 0
        ' However many clicks came in during the fill, they lead to a single rebuild with the
        ' current options.
        If lfRecarregar Then
            lfRecarregar = False
            sMostraGrid()
        End If
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume L0
    End Sub
	
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L3
        Dim sFiltro As String = ""
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                Me.MousePointer = 11
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                ' The cargo and lotação conditions also accept rows whose company code is three
                ' blanks.
                sFiltro = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
                sFiltro = sFiltro & " AND {CES_LOG_REAJUSTE.CodIdentReaj} ='" & C_TabCodIdentReaj & "'"
                sFiltro = sFiltro & " AND {CES_CARGO.CodEmpresa} in ['   ', '" & P_EmpCargo & "']"
                sFiltro = sFiltro & " AND {LOTACAO.lotCodEmpresa} in ['   ', '" & P_EmpLotac & "']"
                Report1.SelectionFormula = sFiltro
                ' Single quotes are doubled so the formula string literals stay well formed.
                Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
                Report1.SetFormula("IdentReajuste= '" & C_TabCodIdentReaj & "-" & Replace(C_TabDescricao, "'", "''") & "'", 2)
                Report1.ReportFileName = CR_f76MontaNomeExterno("rcvsds", False, 0)
                ' When Action(1) returns False, the report's own error code and message are shown.
                If Not Report1.Action(1) Then
                    oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
        End Select

L2:
        Me.MousePointer = 0
        Exit Sub
L3:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume L2
    End Sub
	
    ''' <summary>
    ''' Another order option means another OrdemSet, so the grid is rebuilt.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)
        sMostraGrid()
    End Sub
End Class
