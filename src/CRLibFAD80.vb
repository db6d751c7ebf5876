' Enumerations of the suite's system-parameter library (CRLibFAD80).
Namespace Global.CRLibFAD80
    ' Kind of the parameter group (GEF) read by oFAD.CR_fGetParametrosSistema.
    Public Enum crEnumFAD_TipoGEF As Short
        Nulo = 0
        crTGEF_Vazio = 0
    End Enum
End Namespace
