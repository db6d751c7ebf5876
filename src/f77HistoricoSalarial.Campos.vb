' Partial form code that reacts to edits in the salary-history entry fields. Each text box Change
' handler runs only while lfLoading is False, and then enables the crTBBotCan and crTBBotSal
' buttons on CRTBAR1, so any user edit makes both actions available. KeyPress handlers on the
' numeric fields swallow Enter and either turn a typed period into a comma or reject separators
' outright. Clearing the group code also disables two list buttons and blanks the fields that
' depend on it. The constructor builds the cmdPlst control array that these handlers index into.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class f77HistoricoSalarial
	Inherits VBLibrary.VB6Form
	
	Dim lsUsrPrivInd As String = ""
	
	''' <summary>
	''' Created when the form is constructed, so each form instance holds its own instance of each
	''' of these objects for its whole lifetime.
	''' </summary>
	Dim oHistSal As New CRHstSal80.CRHistoricoSalarial
	Dim sCodAgrupMatr As String = ""
	Dim oHistComp As New o76HistoricoCompl
	Dim oHistGrad As New o76HistoricoGrade

	'Required by the Windows Form Designer
	
	Private Sub txClasse_Change() Handles txClasse.Change
		
		' The lfLoading check keeps text that is written while the form is loading from enabling
		' the buttons; only changes made after loading do.
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txCodCargo_Change() Handles txCodCargo.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txCodEmpresa_Change() Handles txCodEmpresa.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txHGCodGratif_Change() Handles txHGCodGratif.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txCodGrupo_Change() Handles txCodGrupo.Change
		
		' An empty group code disables two list buttons and blanks the dependent fields. Each of
		' those four text boxes has its own Change handler in this class, so clearing them runs
		' those handlers as well.
		If txCodGrupo.Text = "" Then
			' The index is a position in the array built in InitializeComponents, not the suffix
			' in the control name: index 3 is cmdPlst_010 and index 6 is cmdPlst_004.
			cmdPlst(3).Enabled = False
			cmdPlst(6).Enabled = False
			txCodTabela.Text = ""
			txeDataVigencia.Text = ""
			txClasse.Text = ""
			txNroNivel.Text = ""
		Else
			cmdPlst(3).Enabled = True
			cmdPlst(6).Enabled = True
		End If
		
		' This runs after the branch above regardless of whether the code was cleared or filled,
		' so emptying the group still counts as an edit.
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txhgCodTab_Change() Handles txHGCodTab.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txCodTabela_Change() Handles txCodTabela.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txDenomCargo_Change() Handles txDenomCargo.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txeDataVigencia_Change() Handles txeDataVigencia.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	''' <summary>
	''' KeyAscii is ByRef, so setting it to 0 discards the key. Enter (13) is dropped, and a period
	''' (46) is replaced by a comma (44), so typing "12.5" puts "12,5" in the box.
	''' </summary>
	Private Sub txHGValor_KeyPress(ByRef KeyAscii As Short) Handles txHGValor.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
	End Sub

	Private Sub txHGVarPercentual_Change() Handles txHGVarPercentual.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txHGVarPercentual_KeyPress(ByRef KeyAscii As Short) Handles txHGVarPercentual.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
	End Sub

	Private Sub txMotivoAlter_Change() Handles txMotivoAlter.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txNroFilial_Change() Handles txNroFilial.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txNroMatric_Change() Handles txNroMatric.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txNroNivel_Change() Handles txNroNivel.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	''' <summary>
	''' Level numbers take no decimal part, so Enter, comma (44) and period (46) are all discarded
	''' rather than converted.
	''' </summary>
	Private Sub txNroNivel_KeyPress(ByRef KeyAscii As Short) Handles txNroNivel.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 44 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 0
		End If
	End Sub

	Private Sub txNroRegistro_Change() Handles txNroRegistro.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txValor_Change() Handles txValor.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
	End Sub

	''' <summary>
	''' Reformats the value when the field loses focus, with thousands grouping and exactly two
	''' decimals. For example, an entry of 1234,5 is shown with grouping and two decimals, with
	''' separators following the regional settings. This runs even while lfLoading is set.
	''' </summary>
	Private Sub txValor_LostFocus() Handles txValor.LostFocus
		' Assigning Text here raises txValor_Change, so leaving the field after loading enables
		' the toolbar buttons even if the user typed nothing.
		txValor.Text = VBLibrary.VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0)
	End Sub

	Private Sub txVarPercentual_Change() Handles txVarPercentual.Change
		
		If Not lfLoading Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotCan, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotSal, CRToolBar80.crEnumTBBotaoStatus.crTBEnabled)
		End If
	End Sub

	Private Sub txVarPercentual_KeyPress(ByRef KeyAscii As Short) Handles txVarPercentual.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
	End Sub

	''' <summary>
	''' InitializeComponents first creates the designer controls and then builds cmdPlst from them,
	''' in that order, because the array needs the controls to exist. ObjectIsInitializing stays
	''' True for that whole period.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_007, cmdPlst_008, cmdPlst_009, cmdPlst_010, cmdPlst_011, cmdPlst_005, cmdPlst_004, cmdPlst_000, cmdPlst_003, cmdPlst_001, cmdPlst_002, cmdPlst_006})
		Me.ObjectIsInitializing = False
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The Finally block makes sure the base class is disposed even if disposing components
		' throws.
		Try
			' When Disposing is False, only the base Dispose runs and the components container is
			' left alone.
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
End Class
