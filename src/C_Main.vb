' Starts the program by preparing VB6 support and setting the module number and version, then
' taking connection details from the command line. It runs the configuration, connection, login,
' license and boot-up steps in that order, leaving at the first one that returns False, and loads
' MDICSB only when all of them pass.
Option Strict Off
Option Explicit On

Module C_Main

    Public oCESObj As New oCESLib
    Public sOwner As String = ""

    <STAThread>
    Sub Main()

        ' Errors are skipped, so a command line with too few parts leaves the later fields unset
        ' instead of stopping.
        On Error Resume Next

        VisualBasic6_Support.EnsureVB6LibraryInitialization()
        Application.EnableVisualStyles()

        HSIS.NroModulo = 3
        HSIS.NroChaveModulo = 0
        HSIS.VERSAO = VisualBasic6_Support.App6.Major & "." & VisualBasic6_Support.App6.Minor

        Dim args(0) As String
        gsCommand = Command()
        If InStr(gsCommand, "\") > 0 Then
            args = gsCommand.Split("\"c)
        ElseIf InStr(gsCommand, "/") > 0 Then
            args = gsCommand.Split("/"c)
        End If

        If Not IsNothing(args) Then
            If UBound(args) > 0 Then
                HConexLoginAtivo.FonteDados = args(1) & ""
                ' Prefixing 0 turns an empty part into "0". For example, "x/SRV/5/ana/2" gives
                ' source SRV, station "05", user ana and level "02", and part 0 is ignored.
                HConexLoginAtivo.NroEstacao = 0 & args(2)
                HConexLoginAtivo.UserID = args(3) & ""
                HConexLoginAtivo.UsrNivel = 0 & args(4)
            End If
        End If

        If Not CR_f77BuscaConfiguracao() Then
            Exit Sub
        End If

        If Not CR_f77AbreConexao(0) Then
            Exit Sub
        End If

        Dim login_ok As Boolean
        login_ok = CR_f77Login(False, False, "")
        If Not login_ok Then
            Exit Sub
        End If

        If Not CR_f77VerificaLicenca(0, 0) Then
            Exit Sub
        End If

        If Not CR_f77BootUp() Then
            Exit Sub
        End If

        VBLibrary.VB6Methods.Load6(MDICSB)

    End Sub

End Module
