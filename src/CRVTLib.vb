' Holds shared module-wide state: an operating mode and return code, a user privilege indicator,
' and one record's worth of fields for each of the line, per-day line and acquisition tables. The
' module only declares these fields, and other code sets and reads them.
Option Strict Off

Module CRVTLib

    Public VT_ModoOperacao As Short
    Public VT_CodRetorno As Short
    'modulo - autorizacao de viagem
    Public VT_UsrPrivInd As String = ""

    'tabela - tar_avt_linha
    Public VT_linCodLinha As String = ""
    Public VT_linDenominacao As String = ""
    Public VT_linTipoPassagem As Short
    Public VT_linHabilitado As Short
    Public VT_linCodPrestador As String = ""
    Public VT_linNomePrestador As String = ""
    ''' <summary>
    ''' Declared as Object rather than Date, so it can hold a date or another value and starts as
    ''' Nothing. The other Object date fields work the same way.
    ''' </summary>
    Public VT_linDataPreco As Object
    Public VT_linValorPassagem As Double
    Public VT_linNroFilial As Short
    Public VT_linNomeFilial As String = ""
    Public VT_linCodIndicEconomico As String = ""
    Public VT_linEstoque As Double
    Public VT_linTpFacial As Short

    'tabela - tar_avt_lin_dia
    Public VT_lidCodPessoa As Integer
    Public VT_lidNroFilial As Short
    Public VT_lidMatricula As Integer
    Public VT_lidCodAgrupMatr As String = ""
    Public VT_lidCodLinha As String = ""
    Public VT_lidDenominacao As String = ""
    Public VT_lidNroPassDia As Short
    Public VT_lidReserva As String = ""
    Public VT_lidDataCompet As Object

    'tabela - tar_avt_aquis
    Public VT_aqvCodLinha As String = ""
    Public VT_aqvTipoPassagem As Short
    Public VT_aqvDtAquisicao As Object
    Public VT_aqvEstqAnt As Double
    Public VT_aqvAquisicao As Double

End Module
