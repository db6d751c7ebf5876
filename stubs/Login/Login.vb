' Stand-in for the suite's sign-in service (outside host). It accepts the user named (on the
' command line or typed in its dialog) with the level given; it checks no password store.
Namespace Global.ServicoLogin

    Public Module Login

        Private Function fDialogo(ByVal sTitulo As String, ByVal sRotulos() As String, ByVal sValores() As String, ByVal bEditavel() As Boolean, ByVal bSenha() As Boolean) As TextBox()
            Dim f As New Form With {.Text = sTitulo, .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterScreen,
                                    .MinimizeBox = False, .MaximizeBox = False, .ClientSize = New Drawing.Size(300, 40 + 28 * sRotulos.Length)}
            Dim t(sRotulos.Length - 1) As TextBox
            For i As Integer = 0 To sRotulos.Length - 1
                f.Controls.Add(New Label With {.Text = sRotulos(i), .Left = 8, .Top = 10 + 28 * i, .Width = 100})
                t(i) = New TextBox With {.Name = "txt" & i, .Text = sValores(i), .Left = 110, .Top = 8 + 28 * i, .Width = 180, .ReadOnly = Not bEditavel(i)}
                If bSenha(i) Then t(i).UseSystemPasswordChar = True
                f.Controls.Add(t(i))
            Next
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Left = 130, .Top = 12 + 28 * sRotulos.Length}
            Dim cancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Left = 215, .Top = 12 + 28 * sRotulos.Length}
            f.Controls.Add(ok) : f.Controls.Add(cancela)
            f.AcceptButton = ok : f.CancelButton = cancela
            If f.ShowDialog() <> DialogResult.OK Then Return Nothing
            Return t
        End Function

        ''' <summary>Sign-in dialog: user and level (the user is fixed unless pPermiteOutro).</summary>
        Public Function PedeLogin(ByRef pUsuario As String, ByRef pNivel As Short, ByVal pPermiteOutro As Boolean) As Boolean
            Do
                Dim t() As TextBox = fDialogo("Login", New String() {"Usuário", "Nível", "Senha"}, New String() {pUsuario, CStr(pNivel), ""},
                                              New Boolean() {pPermiteOutro OrElse pUsuario = "", pPermiteOutro OrElse pUsuario = "", True}, New Boolean() {False, False, True})
                If t Is Nothing Then Return False
                If Trim(t(0).Text) <> "" AndAlso IsNumeric(t(1).Text) Then
                    pUsuario = Trim(t(0).Text)
                    pNivel = CShort(t(1).Text)
                    Return True
                End If
                MsgBox("Informe o usuário e o nível (número).", MsgBoxStyle.Exclamation, "Login")
            Loop
        End Function

        ''' <summary>Password change dialog: the new password must be typed twice alike.</summary>
        Public Function TrocaSenha(ByVal pUsuario As String) As Boolean
            Do
                Dim t() As TextBox = fDialogo("Troca de Senha", New String() {"Usuário", "Senha atual", "Nova senha", "Confirmação"},
                                              New String() {pUsuario, "", "", ""}, New Boolean() {False, True, True, True}, New Boolean() {False, True, True, True})
                If t Is Nothing Then Return False
                If t(2).Text <> "" AndAlso t(2).Text = t(3).Text Then Return True
                MsgBox("A nova senha e a confirmação devem ser iguais e não vazias.", MsgBoxStyle.Exclamation, "Troca de Senha")
            Loop
        End Function

    End Module

End Namespace
