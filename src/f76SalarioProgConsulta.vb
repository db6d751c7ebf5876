' A modal form that shows one person's scheduled salary change for a given competence and service
' type. The caller sets the person code, name and registration number through the write-only
' properties, then calls CR_ExibeConsulta. That method fills the status bar, loads the record
' through oProgSal and its labels in sBuscaProgramacao, then shows the form modally. Form_Load
' passes the database connection and class to oProgSal, and Form_Unload releases that object.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f76SalarioProgConsulta
	Inherits VB6Form
	''' <summary>
	''' Set by the caller before CR_ExibeConsulta runs, because sBuscaProgramacao copies it into
	''' oProgSal.CodPessoa.
	''' </summary>
	Dim mCodPessoa As Integer 'INPUT
    Dim mNomePessoa As String = ""  'INPUT
	Dim mMatricula As Integer 'INPUT
	Dim oProgSal As New o76SalAltProgramada
	
	Public WriteOnly Property CR_CodPessoa() As Integer
		Set(ByVal Value As Integer)
			mCodPessoa = Value
		End Set
	End Property
	
	Public WriteOnly Property CR_NomePessoa() As String
		Set(ByVal Value As String)
			mNomePessoa = Value
		End Set
	End Property
	
	Public WriteOnly Property CR_Matricula() As Integer
		Set(ByVal Value As Integer)
			mMatricula = Value
		End Set
	End Property

	''' <summary>
	''' Loads the data before calling Show(1, Nothing), so the modal form opens already filled.
	''' Resume Next means errors here are skipped silently; sBuscaProgramacao handles its own
	''' errors.
	''' </summary>
	Public Sub CR_ExibeConsulta(ByVal pCompet As Integer,ByVal pCodServico As Short)
        On Error Resume Next
        With stBar
            .Panels(1).Text = CStr(mMatricula)
            .Panels(2).Text = mNomePessoa
        End With
        Call sBuscaProgramacao(pCompet, pCodServico)
        Me.Show(1, Nothing)
    End Sub
	
	''' <summary>
	''' The service code picks both the title and which proposed-value labels are filled. Service 0
	''' fills the full proposed cargo, group and table. Service 1 fills only the proposed level.
	''' Service 3 fills the adjustment type and amount. Service 2 shows only the current data and
	''' the two salaries.
	''' </summary>
	Private Sub sBuscaProgramacao(ByVal pCompet As Integer,ByVal pCodServico As Short)
		
		Dim vTitulo(3) As String
		
		On Error GoTo Err_sBuscaProgramacao
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		vTitulo(0) = "Movimentação Vertical"
		vTitulo(1) = "Movimentação Horizontal"
		vTitulo(2) = "Alteração Salarial Direta"
		vTitulo(3) = "Reajuste Individual"
		
		' A code outside 0 to 3 raises an index error, which goes to Err_sBuscaProgramacao.
		lblServico.Caption = vTitulo(pCodServico)
		
		' The last two digits become the month after a literal slash, so 202403 shows as 2024/03.
		lblCompet.Caption = VB6Methods.Format6(pCompet, "####\/0#", 0, 0)
		
		With oProgSal
			.CodPessoa = mCodPessoa
			.Competencia = pCompet
			.CodServico = pCodServico
			.TotalSet = False
			.MontaSet()
			' Labels are filled only when Retorno is 0. Any other value leaves every label as it
			' was.
			If .Retorno = 0 Then
				lblMotivo.Caption = .CodMotivo & "-" & oModObj.CR_fGetDescrCarac("HSTSALAR", VB6SpecialMethods.ByVal6(Of String)(.CodMotivo))
                lblCargoAtual.Caption = .CodCargoAtual & "-" & oModObj.CR_f76GetNomeCargo(P_EmpCargo, .CodCargoAtual)
                ' With no group, the class, table, effective-date and level labels are blanked
                ' because they depend on the group.
                If .CodGrupoAtual = "" Then
					lblGrupoAtual.Caption = "Este Cargo não está associado a um Grupo de Atividades"
					lblClasseAtual.Caption = ""
					lblTabelaAtual.Caption = ""
					lblVigenciaAtual.Caption = ""
					lblNivelAtual.Caption = ""
				Else
                    lblGrupoAtual.Caption = .CodGrupoAtual & "-" & oModObj.CR_fGetNomeGrupoAtividade(.CodGrupoAtual)
                    lblClasseAtual.Caption = .CodClasseAtual
                    ' With no table, only the effective-date and level labels change. The table
                    ' label keeps its earlier text.
                    If .CodTabelaAtual = "" Then
						lblVigenciaAtual.Caption = "Não há Tabela Salarial vigente para este Grupo"
						lblNivelAtual.Caption = ""
					Else
						lblTabelaAtual.Caption = .CodTabelaAtual & "-" & oModObj.CR_f76GetNomeTabSal(P_EmpCargo, .CodGrupoAtual, .CodTabelaAtual)
						lblVigenciaAtual.Caption = "Vigência a partir de: " & VB6Methods.Format6(.VigTabelaAtual, "dd/mm/yyyy", 0, 0)
						lblNivelAtual.Caption = CStr(.NroNivelAtual)
					End If
				End If 
				
				lblSalarioAtual.Caption = VB6Methods.Format6(.SalarioAtual, "#,##0.00", 0, 0)
				lblSalarioProp.Caption = VB6Methods.Format6(.SalarioProposto, "#,##0.00", 0, 0)
				
				If pCodServico = 0 Then 
                    lblCargoProp.Caption = .CodCargoProposto & "-" & oModObj.CR_f76GetNomeCargo(P_EmpCargo, .CodCargoProposto)
                    lblClasseProp.Caption = .CodClasseProposta
                    If .CodGrupoProposto = "" Then
						lblGrupoProp.Caption = "Este Cargo não está associado a um Grupo de Atividades"
						lblClasseProp.Caption = ""
						lblTabelaProp.Caption = ""
						lblVigenciaProp.Caption = ""
						lblNivelProp.Caption = ""
					Else
                        lblGrupoProp.Caption = .CodGrupoProposto & "-" & oModObj.CR_fGetNomeGrupoAtividade(.CodGrupoProposto)
                        lblClasseProp.Caption = .CodClasseProposta
                        If .CodTabelaProposta = "" Then
							lblVigenciaProp.Caption = "Não há Tabela Salarial vigente para este Grupo"
							lblNivelProp.Caption = ""
						Else
							lblTabelaProp.Caption = .CodTabelaProposta & "-" & oModObj.CR_f76GetNomeTabSal(P_EmpCargo, .CodGrupoProposto, .CodTabelaProposta)
							lblVigenciaProp.Caption = "Vigência a partir de: " & VB6Methods.Format6(.VigTabelaProposta, "dd/mm/yyyy", 0, 0)
							lblNivelProp.Caption = CStr(.NroNivelProposto)
						End If
					End If 
					lblSalarioProp.Caption = VB6Methods.Format6(.SalarioProposto, "#,##0.00", 0, 0)
				ElseIf pCodServico = 1 Then 
					lblNivelProp.Caption = CStr(.NroNivelProposto)
				ElseIf pCodServico = 3 Then 
					' For an individual adjustment the proposed salary is cleared. The amount
					' shown below is read as a percent when FormaDoReajuste is 0 and as a fixed
					' value otherwise.
					lblSalarioProp.Caption = ""
					If .FormaDoReajuste = 0 Then 
						lblTipoReajuste.Caption = "Percentual"
					Else
						lblTipoReajuste.Caption = "Valor Fixo"
					End If 
					lblPercValor.Caption = VB6Methods.Format6(.PercOuValorReajuste, "#,##0.00", 0, 0)
				End If 
			End If 
		End With 
		
' Both the normal path and the error path end here, so the hourglass pointer is always reset.
Exit_Err_sBuscaProgramacao: 
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Err_sBuscaProgramacao: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo Proposto", 0)
        Resume Exit_Err_sBuscaProgramacao
	End Sub
	
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)  '--> Always verify context number in the HELP file

        Me.Icon = Global.PelmeRa.CR77LibView.FMDI.Icon
        CR_s76CenterForm(Me)

        ' For example, a form Width of 9000 gives a status bar width of 599.
        stBar_Control.Width = Me.Width / 15 - 1

        With oProgSal
            .BDConexao = HSIS.BDConexao
            .BDClasse = HSIS.BDClasse
        End With
    End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		oProgSal = Nothing
	End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
End Class
