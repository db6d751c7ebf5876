' Prints the VT acquisition history report, filtered either by company alone or by line, company
' and branch number. The branch number is read from the text box on the f76VTAquisicaoHistorico
' form. Form_Load prepares the toolbar and the report manager. The toolbar's IMPRIME key then
' calls simprime, which logs on, sets the selection formula and runs the report.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Friend Class f76VTAquisicaoHistImp
	Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Whether the report succeeds or fails, the mouse pointer is reset through TrataSaida.
    ''' </summary>
    Private Sub simprime()
        On Error GoTo TrataErro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, _
            CR77Lib.CR_oRegConexao.UserID, _
            CR77Lib.CR_oRegConexao.UserPWD)

        If optOpc(0).Value = True Then
            ' Single quotes are doubled so a quote inside the value cannot end the formula's
            ' string literal.
            Report1.SelectionFormula = "{HIST_AQS_VL_TRANSP.havCodEmpresa} = '" & Replace(Trim(CR77LibLogin.HSIS.CodEmpresa), "'", "''") & "'"
        Else
            Report1.SelectionFormula = "{HIST_AQS_VL_TRANSP.havCodLinha} = '" & _
                Replace(Trim(CRVTLib.VT_aqvCodLinha), "'", "''") & _
                "' AND {HIST_AQS_VL_TRANSP.havCodEmpresa} = '" & _
                Replace(Trim(CR77LibLogin.HSIS.CodEmpresa), "'", "''") & "' AND " & _
                "{HIST_AQS_VL_TRANSP.havNroFilial} = " & _
                Val(Trim(f76VTAquisicaoHistorico.txNroFilial.Text))
        End If

        Report1.SetFormula("NomEmpr= '" & Replace(Trim(CR77LibLogin.HSIS.NomeEmpresa), "'", "''") & "'", 1)
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rbhsav", False, 0)

        ' A False result reports the manager's own CodErro and MsgErro.
        If Not CType(Report1.Action(1), Boolean) Then
            Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

TrataSaida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Impressão", False)
        Resume TrataSaida
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        ' Keys other than SAI and IMPRIME are ignored.
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                Call simprime()
        End Select

TrataSaida:

        Exit Sub

' Shows the error and then falls through to End Sub.
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Operação", False)

    End Sub

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	Private Sub Form_Load() Handles MyBase.Load

		Call setaHelpContextID(Me)

		'centralizando o form
		Call CR_s76CenterForm(Me)

        Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000001")

        If Trim(f76VTAquisicaoHistorico.txNroFilial.Text) = "" Then
            optOpc(1).Enabled = False
        End If

        'gerenciador de relatorios
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, "Histórico de Aquisições de VT")

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

  
End Class
