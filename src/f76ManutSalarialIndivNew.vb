' Holds the class-level state of a VB6-style form as a partial class: Boolean flags, Short and
' Integer keys, two Object-typed values, two Double arrays declared without bounds, and three
' public control arrays of option and command buttons, all visible to every method of the class.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB


Imports CRLib80
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f76ManutSalarialIndivNew
	Inherits VBLibrary.VB6Form
	
	Dim lfFaixaRef, lfErro, lfBenefPorCargo As Boolean
	Dim liOperacao As Short
	
	Dim lCodPessoa As Integer
	Dim lMatricula As Integer
	Dim iNroFilial As Short
	Dim lNroRegistro As Integer
	
	Dim lfLoading As Boolean
	Dim liModoEdicao As Short
	''' <summary>
	''' Typed by an enumeration from the CRHstSal80 library, so it starts at that enum's zero value
	''' until assigned.
	''' </summary>
	Dim iGeraHist As CRHstSal80.crEnumHSTipoRetorno
	
	
	Dim lLogSalario As Double
	
	'Abertura do form
	Dim lfEntrada As Boolean
	
	''' <summary>
	''' Declared As Object rather than Date, so under Option Strict Off these are late-bound and can
	''' also hold Nothing.
	''' </summary>
	Dim dDataVigencia As Object
	Dim iNroNivel As Short
	Dim dDataVigRef As Object
	Dim iNroNiveisRef As Short
	''' <summary>
	''' Declared without bounds, so both arrays are Nothing until a ReDim sizes them, and indexing
	''' them before that throws.
	''' </summary>
	Dim vFaixa() As Double
	Dim vIdxRTG() As Double
	Dim lCompetencia As Integer
	
	Dim iCodServico As Short
	
	Dim setaCB As Boolean
	
	'Variáveis para controle de Avisos por email
	Dim EmlLimSal As Double
	
	Dim vVlrSalarTrilha As Double
	
	'Logs
	
	'Avaliação de Desempenho

	'Required by the Microsoft Visual Basic Compatibility Framework
	Private components As System.ComponentModel.IContainer
	Public opConfIncorporada As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public optTipo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

End Class
