''' <summary>
''' Confirms and runs the deletion of one salary table of a group. The caller sets the four
''' write-only properties, then calls Exibe, which shows the form modally. Form_Load binds oTabSal
''' to the login's database connection and presets P_CodRetorno to -1. Only a confirmed Exclui that
''' reports Retorno 0 sets it to 0.
''' </summary>
Friend Class f76TabSalExclui
	Inherits VBLibrary.VB6Form
	
	Private oTabSal As New o76TabelaSalarial
	' Código do Grupo e da Tabela
	Private mCodGrupo As String = ""
	Private mCodTabela As String = ""
	Private mDenominacao As String = ""
	Private mDataVigencia As Object
	
	Public WriteOnly Property CodigoGrupo() As String
		Set(ByVal Value As String)
			mCodGrupo = Value
		End Set
	End Property
	
	Public WriteOnly Property CodigoTabela() As String
		Set(ByVal Value As String)
			mCodTabela = Value
		End Set
	End Property
	
	Public WriteOnly Property Denominacao() As String
		Set(ByVal Value As String)
			mDenominacao = Value
		End Set
	End Property
	
	Public WriteOnly Property DataVigencia() As Object
		Set(ByVal Value As Object)
			mDataVigencia = Value
		End Set
	End Property
	
	Public Sub Exibe()
		
		stBar.Panels.Item(1).Text = mCodTabela
		stBar.Panels.Item(2).Text = mDenominacao
		stBar.Panels.Item(3).Text = CStr(mDataVigencia)
		
		txeDtCompetencia.Text = CStr(mDataVigencia)

		' An invalid or empty effective date disables the second option and forces option 0; a
		' valid date selects option 1 by default.
		If Not CR77Lib.oLib.CR_fIsDate(txeDtCompetencia.Text) Then
			optExclusao(1).Enabled = False
			Label2.Enabled = False
			optExclusao(0).Value = True
		Else
			optExclusao(1).Enabled = True
			Label2.Enabled = True
			optExclusao(1).Value = True
		End If
		
		' Show(1) is modal, so the caller can read P_CodRetorno once the form unloads.
		Me.Show(1)
		
	End Sub
	
	Private Sub cmdCancela_Click() Handles cmdCancela.Click
		P_CodRetorno = -1
		VBLibrary.VB6Methods.Unload6(Me)
		
	End Sub
	
	Private Sub cmdOK_Click()
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	Private Sub cmdExclui_Click() Handles cmdExclui.Click
		' Declining leaves -1, and the form unloads on either answer.
		If CR77Lib.oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then
			P_CodRetorno = -1
		Else
			With oTabSal
				.CodEmpresa = CR77Lib.P_EmpCargo
				.CodGrupo = mCodGrupo
				.CodTabela = mCodTabela
				' An empty field leaves DataVigencia unset on oTabSal.
				If txeDtCompetencia.Text <> "" Then .DataVigencia = txeDtCompetencia.Text
				' Option 0 passes mode 0; otherwise it passes 1.
				.Exclui(CShort(If(optExclusao(0).Value, 0, 1)))
				If .Retorno = 0 Then
					P_CodRetorno = 0
				Else
					P_CodRetorno = -1
				End If
			End With
		End If
		VBLibrary.VB6Methods.Unload6(Me)

	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		CR77LibView.CR_s76CenterForm(Me)
		stBar_Control.Width = Me.Width / 15 - 1

		With oTabSal
			.BD = CR77LibLogin.HSIS.BDConexao
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
		End With

		P_CodRetorno = -1

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next

		oTabSal = Nothing
	End Sub
	
	Private Sub optExcl_Click(ByRef Index As Short)
	End Sub
End Class
