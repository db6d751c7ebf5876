Partial Class f77HistoricoSalarial
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer"

    Public WithEvents txCodEmpresa As VBLibrary.VB6TextBox
    Public WithEvents txNroFilial As VBLibrary.VB6TextBox
    Public WithEvents txNroMatric As VBLibrary.VB6TextBox
    Public WithEvents txNroRegistro As VBLibrary.VB6TextBox
    Public WithEvents txValor As VBLibrary.VB6TextBox
    Public WithEvents txClasse As VBLibrary.VB6TextBox
    Public WithEvents txNroNivel As VBLibrary.VB6TextBox
    Public WithEvents txCodTabela As VBLibrary.VB6TextBox
    Public WithEvents txMotivoAlter As VBLibrary.VB6TextBox
    Public WithEvents txCodGrupo As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txVarPercentual As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_006 As VBLibrary.VB6CommandButton
    Public WithEvents txeDataVigencia As VBLibrary.VB6MaskEdBox
    Public WithEvents txeData As VBLibrary.VB6MaskEdBox
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents lblHSMotivo As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Shape1 As VBLibrary.VB6Shape
    Public WithEvents txeDataAltOriginal As VBLibrary.VB6MaskEdBox
    Public WithEvents lblDataAltOriginal As VBLibrary.VB6Label
#End Region
End Class
