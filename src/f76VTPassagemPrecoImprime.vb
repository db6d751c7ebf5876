' A form that prints the passage-price report. When the toolbar's print button is clicked, it
' takes the date range and line code from the f76VTPassagem form. It then logs the report manager
' on to the data source, sets the selection formula and the company-name formula, and runs the
' report. Form_Load must run first, because it prepares Report1's preview settings.
Partial Friend Class f76VTPassagemPrecoImprime
    Inherits VBLibrary.VB6Form
#Region "'Class Variant Declarations'"
#End Region
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Dim vPrm1 As Object = Nothing
        Dim vPrm2 As Object = Nothing

        ' Only "SAI" and "IMPRIME" do any work. The other keys fall through to SaiTrataErro, which
        ' just restores the pointer.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
            Case "EDITA"
            Case "EXCLUI"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"
                vPrm1 = f76VTPassagem.txeDataInicio.Text
                vPrm2 = f76VTPassagem.txeDataFinal.Text
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                ' Clearing the formula on each print stops an earlier filter being reused, so the
                ' report is unfiltered when optOpc(1) is not set.
                Report1.SelectionFormula = ""
                If optOpc(1).Value Then
                    ' Single quotes in the line code are doubled, and each date is split into a
                    ' Date(year,month,day) literal for the formula.
                    Report1.SelectionFormula = "{LINHA_PRECO.lprCodLinha} = " & "'" & Replace(f76VTPassagem.Text1.Text, "'", "''") & "'" & "and" & " {LINHA_PRECO.lprDataPreco} in" & " Date(" & Year(vPrm1) & "," & Month(vPrm1) & "," & DateAndTime.Day(vPrm1) & ")" & " " & "to " & " Date(" & Year(vPrm2) & "," & Month(vPrm2) & "," & DateAndTime.Day(vPrm2) & ")"
                End If
                Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rblnpr", False, 0)
                If Not Report1.Action(1) Then
                    Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
        End Select
' Both the normal path and the error path end here, so the hourglass is always reset.
SaiTrataErro:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume SaiTrataErro
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Call CR77LibView.CR_s76CenterForm(Me)
        Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000001")
        ' This replaces the instance made by the field initializer before the preview settings are
        ' applied.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Preços de Passagens")
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_001, optOpc_000})
        Me.ObjectIsInitializing = False
    End Sub
End Class
