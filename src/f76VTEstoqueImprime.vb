' Prints a report whose record selection depends on the option buttons: either every record of the
' current company, or only those whose line code matches the text in f76VTEstoque.Text1. The
' toolbar's IMPRIME button runs simprime, which logs on, builds the selection and company-name
' formulas, picks the report file and runs it; SAI unloads the form.
Option Explicit On

Imports VBLibrary
Imports System.String
Imports CR77Lib
Imports CR77LibLogin
Imports CR77LibRelats
Imports CR77LibView

Partial Friend Class f76VTEstoqueImprime
Inherits VB6Form

    ''' <summary>
    ''' Replaced in Form_Load, so printing always uses the instance created and titled there.
    ''' </summary>
    Private Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios()

    Public optOpc As VB6ControlArray(Of VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_001, optOpc_000})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub simprime()
        On Error GoTo TrataErro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        If optOpc.Item(0).Value = True Then
            Report1.SelectionFormula = "{ESTQ_VALE_TRANSP.evlCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        Else
            ' Doubling single quotes keeps a typed line code such as O'K from ending the formula
            ' literal early: it becomes 'O''K'.
            Report1.SelectionFormula = "{LINHA.linCodLinha} = '" & Strings.Replace(f76VTEstoque.Text1.Text, "'", "''") & _
                                                           "'and {ESTQ_VALE_TRANSP.evlCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        End If

        Report1.SetFormula("NomEmpr= '" & Strings.Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)

        Report1.ReportFileName = CR_f76MontaNomeExterno("rbestq", False, 0)
        ' Action reports failure by returning False rather than raising, so its own error code and
        ' message are shown here.
        If Report1.Action(1) = False Then _
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbOKOnly + vbCritical, "Impressão", 0)

' Both the normal and error paths end here, so the hourglass set above is always reset.
TrataSaida:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbOKOnly + vbCritical, "Impressão", 0)
        Resume TrataSaida

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)

            Case "IMPRIME"
                simprime()

        End Select

TrataSaida:
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbOKOnly + vbCritical, "Operação", 0)
        Resume TrataSaida

    End Sub


    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR_s77SetRPreviewDim(Report1, "Estoque de Passagens")

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub

End Class
