' Sets up the form's state: the helper objects and text fields it holds, the construction step
' that builds its control arrays, and the release of its designer components.
Partial Friend Class f76ManutSalarialIndivNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Each helper object is created along with the form instance, so every form has its own set.
    ''' </summary>
    Private oHistSal As New CRHstSal80.CRHistoricoSalarial
    Private oSalPes As New o76SalarioPessoa
    Private oCargoClasse As New o76GrupoClasseCargo
    Private oTabSal As New o76TabelaSalarial
    Private oTabRef As New o76TabSalRef
    Private oGratIndiv As New o76GratIndividualNew
    Private oProgSal As New o76SalAltProgramada
    Private oLogApr As New o76LogAprovSal
    ''' <summary>
    ''' Text fields start as empty strings rather than Nothing.
    ''' </summary>
    Private sNomePessoa As String = ""
    Private lsCodSind As String = ""
    Private sCodGrupo As String = ""
    Private sCodTabela As String = ""
    Private sCodClasse As String = ""
    Private sCodTabRef As String = ""
    Private sCodGrupoCb As String = ""
    Private oPesPFF As New oTransfPFF
    Private oPesPFU As New oTransfPFU
    Private oHstLot As New o76HistoricoLotacao
    Private oEmlCtrAvs As New o77EmlControleAviso
    Private sCodCargoTrilha As String = ""
    Private sNomCargoTrilha As String = ""
    Private sLogPessoal0 As String = ""
    Private sLogPessoal1 As String = ""
    Private sLogPessoal2 As String = ""
    Private sLogPessoal3 As String = ""
    Private sAvalDesemp0 As String = ""
    Private sAvalDesemp1 As String = ""
    Private sAvalDesemp2 As String = ""
    Private sAvalDesemp3 As String = ""

    ''' <summary>
    ''' InitializeComponents groups the buttons into control arrays by their position in the list,
    ''' not by name suffix, so cmdPList(0) is cmdPList_003 and cmdPList(4) is cmdPList_000.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opConfIncorporada = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opConfIncorporada_000, opConfIncorporada_001})
        cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_003, cmdPList_002, cmdPList_001, cmdPList_016, cmdPList_000, cmdPList_011, cmdPList_015})
        optTipo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optTipo_001, optTipo_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally, so it still runs if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
