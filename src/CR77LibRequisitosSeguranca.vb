' The suite's security requirement: a screen's protected program code is opened only with the
' licence (asked of the licence server, stand-in stubs/Licenca, which refuses: nothing is opened).
Public Module CR77LibRequisitosSeguranca

    ' The screen's protected program code (none is shipped with this build).
    Public ReadOnly S76CodProg As String = ""

    ''' <summary>Opens protected code pCodigo with licence file pArqLicenca; "" while the licence is refused.</summary>
    Public Function S76DecompF(ByVal pCodigo As String, ByVal pArqLicenca As String) As String
        Dim sMotivo As String = ""
        If Not ServidorLicenca.Licenca.Consulta("REQUISITO DE SEGURANCA " & pArqLicenca, sMotivo) Then Return ""
        Return pCodigo
    End Function

End Module
