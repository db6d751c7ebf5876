Partial Friend Class f76ManutSalarialIndiv
    Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer "

    Public WithEvents frEdicaoGrat As VBLibrary.VB6Frame
	Public WithEvents txCodTab As VBLibrary.VB6TextBox
	Public WithEvents txDtVig As VBLibrary.VB6TextBox
	Public WithEvents txCodGratif As VBLibrary.VB6TextBox
	Public WithEvents txCodRub As VBLibrary.VB6TextBox
	Public WithEvents txValorGratif As VBLibrary.VB6TextBox
    Public WithEvents txDenom As VBLibrary.VB6TextBox
    Public WithEvents cmdPList_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPList_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPList_003 As VBLibrary.VB6CommandButton
    Public WithEvents Label24 As VBLibrary.VB6Label
    Public WithEvents Label23 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents Label21 As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents cbNiveis As VBLibrary.VB6ComboBox
#End Region 
End Class
