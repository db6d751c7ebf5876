' The suite's module options manager: the module's options (table CR_OPCAO_MODULO, one row per
' module and option number) are loaded, read by number and edited in its dialog.
Namespace Global.CROpcMgr80

    ''' <summary>
    ''' The caller sets the connection and module number, then calls CR_Inicializa to fill a cache.
    ''' CR_GetValorOpcao and CR_Exibe work from that cache, so a change made elsewhere is seen only
    ''' after CR_Inicializa runs again. Saving in the dialog updates the table and the cache
    ''' together.
    ''' </summary>
    Public Class CRGerenciadorOpcoes

        Public CR_Conexao As ADODB.Connection
        Public CR_NroModulo As Short
        Public CR_NomeModulo As String = ""
        Public CR_ClasseBD As Short
        Public CR_UserNivel As Short
        Public CR_MostraTitulo As Boolean
        Public CR_NomeComputador As String = ""
        Public CR_UserID As String = ""
        Public CR_AuditAtiva As Boolean

        ' option number -> {description, value}
        Private mOpcoes As New SortedDictionary(Of Integer, String())

        ''' <summary>
        ''' CR_Conexao must be set before any call, since every query goes through it.
        ''' </summary>
        Private Function fExecuta(ByVal sSql As String, ByVal ParamArray vValores() As Object) As ADODB.Recordset
            Return CR77LibLogin.fConsultaCnx(CR_Conexao, sSql, vValores)
        End Function

        ''' <summary>Loads the module's options; False when they cannot be read.</summary>
        Public Function CR_Inicializa() As Boolean
            Try
                ' Clearing first makes a reload drop options that are no longer in the table. A
                ' failure leaves the cache empty or partly filled.
                mOpcoes.Clear()
                Dim rs As ADODB.Recordset = fExecuta("SELECT opcao, descricao, valor FROM CR_OPCAO_MODULO WHERE modulo = ? ORDER BY opcao", CInt(CR_NroModulo))
                Do While Not rs.EOF
                    ' NULL columns become "" through the & "" concatenation. A repeated option
                    ' number keeps the last row read.
                    mOpcoes(CInt(rs.Fields("opcao").Value)) = New String() {rs.Fields("descricao").Value & "", rs.Fields("valor").Value & ""}
                    rs.MoveNext()
                Loop
                rs.Close()
                Return True
            Catch ex As Exception
                VBLibrary.VB6Methods.MsgBox6("Não foi possível ler as opções do módulo " & CR_NomeModulo & ": " & ex.Message, MsgBoxStyle.Critical, "Opções")
                Return False
            End Try
        End Function

        ''' <summary>Value of option pNro ("" when not set).</summary>
        Public Function CR_GetValorOpcao(ByVal pNro As Integer) As String
            Dim v() As String = Nothing
            ' An unknown option number and an empty value both give "".
            If mOpcoes.TryGetValue(pNro, v) Then Return v(1)
            Return ""
        End Function

        ''' <summary>
        ''' Shows the options dialog; an administrator (level 0) may change values, which are saved
        ''' (and audited when the trail is on). Returns 1 when saved, 0 otherwise.
        ''' </summary>
        Public Function CR_Exibe() As Short
            Dim f As New Form With {.Text = "Opções - " & CR_NomeModulo, .StartPosition = FormStartPosition.CenterScreen,
                                    .Size = New Drawing.Size(560, 360), .MinimizeBox = False, .MaximizeBox = False}
            Dim g As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                            .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
            g.Columns.Add("opcao", "Nº")
            g.Columns.Add("descricao", "Opção")
            g.Columns.Add("valor", "Valor")
            g.Columns(0).ReadOnly = True
            g.Columns(1).ReadOnly = True
            ' Only level 0 may edit the value column. For every other level the OK button is also
            ' disabled, so the dialog can only be cancelled.
            g.Columns(2).ReadOnly = (CR_UserNivel <> 0)
            For Each kv As KeyValuePair(Of Integer, String()) In mOpcoes
                g.Rows.Add(kv.Key, kv.Value(0), kv.Value(1))
            Next
            Dim p As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
            Dim ok As New Button With {.Name = "cmdOK", .Text = IIf(CR_MostraTitulo, "&Gravar", "OK"), .DialogResult = DialogResult.OK, .Left = 370, .Top = 6}
            Dim cancela As New Button With {.Name = "cmdCancela", .Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Left = 455, .Top = 6}
            ok.Enabled = (CR_UserNivel = 0)
            p.Controls.Add(ok) : p.Controls.Add(cancela)
            f.Controls.Add(g) : f.Controls.Add(p)
            f.CancelButton = cancela
            ' Any close other than OK returns 0 and writes nothing.
            If f.ShowDialog() <> DialogResult.OK Then Return 0
            ' EndEdit commits the cell still being edited, so its value takes part in the
            ' comparison.
            g.EndEdit()
            For Each r As DataGridViewRow In g.Rows
                Dim iNro As Integer = CInt(r.Cells(0).Value)
                Dim sValor As String = r.Cells(2).Value & ""
                ' Only changed values are written and audited. Example: option 3 edited from "N"
                ' to "S" gives one UPDATE, one audit line with both values, and the new value in
                ' the cache.
                If sValor <> mOpcoes(iNro)(1) Then
                    fExecuta("UPDATE CR_OPCAO_MODULO SET valor = ? WHERE modulo = ? AND opcao = ?", sValor, CInt(CR_NroModulo), iNro)
                    If CR_AuditAtiva Then
                        CR77Lib.oAudit.CR_Registra("Opção " & iNro & " (" & mOpcoes(iNro)(0) & ") alterada de '" & mOpcoes(iNro)(1) & "' para '" & sValor & "' por " & CR_UserID & " em " & CR_NomeComputador)
                    End If
                    mOpcoes(iNro)(1) = sValor
                End If
            Next
            ' Returns 1 after OK even when no value changed.
            Return 1
        End Function

    End Class

End Namespace
