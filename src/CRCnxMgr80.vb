' Enumerations of the suite's connection manager (CRCnxMgr80): database classes (HSIS.BDClasse).
Namespace Global.CRCnxMgr80
    Public Enum crEnumBD As Short
        e0bdAccess = 0
        e1bdOracle = 1
        e2bdSQLServer = 2
        e3bdSQLAzure = 3
        e4bdPostgreSQL = 4
    End Enum
End Namespace
