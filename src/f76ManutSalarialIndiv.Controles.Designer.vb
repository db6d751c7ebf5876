Option Strict Off
Option Explicit On

Partial Friend Class f76ManutSalarialIndiv
	Inherits VBLibrary.VB6Form
#Region "Código gerado pelo Windows Form Designer "
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Line1 As VBLibrary.VB6Line
	Public WithEvents Line2 As VBLibrary.VB6Line
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents CRMATR1 As CRSelMat80.CRMATR
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents SSTab1 As VBLibrary.VB6SSTab
	Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents frDestino As VBLibrary.VB6Frame
	Public WithEvents cmdPList_015 As VBLibrary.VB6CommandButton
	Public WithEvents txCodSind As VBLibrary.VB6TextBox
	Public WithEvents cmdPList_011 As VBLibrary.VB6CommandButton
	Public WithEvents txCodLotacao As VBLibrary.VB6TextBox
	Public WithEvents Label25 As VBLibrary.VB6Label
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents cbGrupos As VBLibrary.VB6ComboBox
	Public WithEvents frTabSal As VBLibrary.VB6Frame
	Public WithEvents lblTabSalVig As VBLibrary.VB6Label
	Public WithEvents lblTabSal As VBLibrary.VB6Label
	Public WithEvents lblTabSalNome As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents txCargo As VBLibrary.VB6TextBox
	Public WithEvents txValor As VBLibrary.VB6TextBox
	Public WithEvents cmdPList_000 As VBLibrary.VB6CommandButton
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents lblNivel As VBLibrary.VB6Label
	Public WithEvents Label17 As VBLibrary.VB6Label
	Public WithEvents lblClasse As VBLibrary.VB6Label
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents lblGrupo As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents lblCargo As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents frTabSalRef As VBLibrary.VB6Frame
	Public WithEvents optTipo_001 As VBLibrary.VB6OptionButton
	Public WithEvents optTipo_000 As VBLibrary.VB6OptionButton
	Public WithEvents grDistr As VBLibrary.VB6MSFlexGrid
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents lblIndiceRTG As VBLibrary.VB6Label
	Public WithEvents lblDenomTbRef As VBLibrary.VB6Label
	Public WithEvents Label16 As VBLibrary.VB6Label
	Public WithEvents lblCodTabRef As VBLibrary.VB6Label
	Public WithEvents lblTabRefVig As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents cmdConsulta As VBLibrary.VB6CommandButton
	Public WithEvents cmdLimpa As VBLibrary.VB6CommandButton
	Public WithEvents TVProg As VBLibrary.VB6TreeView
	Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents txAvalDesemp As VBLibrary.VB6TextBox
	Public WithEvents Frame As VBLibrary.VB6Frame
	Public WithEvents txLogPess As VBLibrary.VB6TextBox
	Public WithEvents txeDataAltOriginal As VBLibrary.VB6MaskEdBox
	Public WithEvents lblDataAltOriginal As VBLibrary.VB6Label
	Public WithEvents lblTipoStep As VBLibrary.VB6Label
	Public WithEvents VB6Label2 As VBLibrary.VB6Label
#End Region
End Class
