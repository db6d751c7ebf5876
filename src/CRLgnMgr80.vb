' The suite's sign-in manager: user profiles and the module's internal logins (unlock, password).
' The sign-in itself goes through the sign-in service stand-in (stubs/Login).
Namespace Global.CRLgnMgr80

    ''' <summary>A signed-in user's profile.</summary>
    Public Class CRPerfil
        Public CR_UserID As String = ""
        Public CR_UserNivel As Short
        Public CR_UserNomeNivel As String = ""
        Public CR_UserPrivilegioNivel As String = ""
    End Class

    Public Class CRLgnMgr

        ' Set while a sign-in dialog is open, so a timer tick does not open a second one.
        Private mDialogoAberto As Boolean

        ''' <summary>
        ''' Profile of a user at a level: the level's name and privilege string come from the user's
        ''' row in CR_USUARIO when there is one.
        ''' </summary>
        Friend Function CR_MontaPerfil(ByVal pUsuario As String, ByVal pNivel As Short) As CRPerfil
            Dim oPerfil As New CRPerfil
            oPerfil.CR_UserID = UCase(Trim(pUsuario))
            oPerfil.CR_UserNivel = pNivel
            Dim rs As ADODB.Recordset = CR77LibLogin.fConsulta("SELECT usrNomeNivel, usrPrivilegioNivel FROM CR_USUARIO WHERE usrCodigo = ?", oPerfil.CR_UserID)
            If Not rs.EOF Then
                oPerfil.CR_UserNomeNivel = rs.Fields("usrNomeNivel").Value & ""
                oPerfil.CR_UserPrivilegioNivel = rs.Fields("usrPrivilegioNivel").Value & ""
            End If
            rs.Close()
            Return oPerfil
        End Function

        ''' <summary>Shows the sign-in dialog; Nothing when cancelled.</summary>
        Friend Function CR_LoginDialogo(ByVal pUsuario As String, ByVal pNivel As Short, ByVal pPermiteOutro As Boolean) As CRPerfil
            If mDialogoAberto Then Return Nothing
            mDialogoAberto = True
            Try
                Dim sUser As String = pUsuario
                Dim iNivel As Short = pNivel
                If Not ServicoLogin.Login.PedeLogin(sUser, iNivel, pPermiteOutro) Then Return Nothing
                Return CR_MontaPerfil(sUser, iNivel)
            Finally
                mDialogoAberto = False
            End Try
        End Function

        ''' <summary>Signs the same user in again (unlock); Nothing when cancelled.</summary>
        Public Function CR_LoginInterno(ByVal pUsuario As String) As CRPerfil
            Return CR_LoginDialogo(pUsuario, CR77LibLogin.HSIS.UsrNivel, False)
        End Function

        ''' <summary>Signs in the same or another user (unlock after the idle/time lock); Nothing when cancelled.</summary>
        Public Function CR_LoginInternoFlexivel(ByVal pUsuario As String) As CRPerfil
            Return CR_LoginDialogo(pUsuario, CR77LibLogin.HSIS.UsrNivel, True)
        End Function

        ''' <summary>Changes the user's password through the sign-in service; True when changed.</summary>
        Public Function CR_TrocaSenha(ByVal pUsuario As String) As Boolean
            If mDialogoAberto Then Return False
            mDialogoAberto = True
            Try
                Return ServicoLogin.Login.TrocaSenha(pUsuario)
            Finally
                mDialogoAberto = False
            End Try
        End Function

    End Class

End Namespace
