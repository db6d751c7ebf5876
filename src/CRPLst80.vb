' CRPLst80: the suite's pick list (PL). Ativa lists the rows of Sql (a table name with its WHERE clause) showing
' Campo1..4 under TituloCol1..4, or, when Sql is a single characteristic code (HSTSALAR, TIPOSAL ...), that
' characteristic's codes and descriptions; the chosen row comes back in Retorno1..4 through Change(Indice, True).
Namespace Global.CRPLst80

    ''' <summary>
    ''' Names that share a number are aliases, so a Tipo set to any one of them stores the same
    ''' value. For example, CRPLIST_PADRAO = PLPadrao compares True, and crTPLAlfa (5) is the only
    ''' name for its value.
    ''' </summary>
    Public Enum crEnumTipoPickList
        CRPLIST_PADRAO = 0
        PLPadrao = 0
        plNormal = 0
        crPListNormal = 0
        crPLstPadrao = 0
        e0PL_Normal = 0
        crPickList = 0
        fPKLST = 0
        PicklistSimples = 1
        crLstSimplePickList = 1
        crPLTipoSimples = 1
        crPLstSimples = 1
        enumTipoSimples = 1
        crPLSel1 = 1
        crLstComSelecao = 1
        PLSQL = 2
        cSQL = 2
        crTipoPickListConsulta = 2
        crLstComHistorico = 2
        PL_TABELA = 3
        PL_TABGERAL = 3
        pl_tbClasse = 3
        crFixa = 3
        tCodigo = 4
        e0plTexto = 4
        crTPLAlfa = 5
    End Enum

    ''' <summary>Bare names the screens use for list types.</summary>
    Public Module crPLNomes
        ''' <summary>
        ''' These constants resolve to plain enum values: crPLsTitEsq is 1 (PicklistSimples) and
        ''' crPkLstMemTipoDoc is 3 (PL_TABGERAL).
        ''' </summary>
        Public Const crPLsTitEsq As crEnumTipoPickList = crEnumTipoPickList.PicklistSimples
        Public Const crPkLstMemTipoDoc As crEnumTipoPickList = crEnumTipoPickList.PL_TABGERAL
    End Module

    ''' <summary>
    ''' A caller sets DBConexao, Sql, Campo1..4, TituloCol1..4, the SqlOrd* clauses and, for the
    ''' suite's controls, Parametros; it then calls Ativa and reads Retorno1..4 in its Change
    ''' handler. Ativa's Finally blanks every query setting, so each call needs them set again;
    ''' Retorno*, DBConexao, DBClasse and Indice keep their values.
    ''' </summary>
    Public Class PL
        Inherits VBLibrary.VB6UserControl

        ''' <summary>
        ''' Status is False on cancel and True only after Retorno1..4 are filled. Indice echoes the
        ''' Indice property, so one handler can tell several lists apart.
        ''' </summary>
        Public Event Change(ByVal Indice As Short, ByVal Status As Boolean)
        ''' <summary>
        ''' Ativa raises this with Tipo 1 and OndeOcorreu "PL.Ativa".
        ''' </summary>
        Public Event TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String)

        Public Property Tipo As crEnumTipoPickList
        Public Property Titulo As String = ""
        Public Property Sql As String = ""
        Public Property SqlOrdCod As String = ""
        Public Property SqlOrdAlfa As String = ""
        Public Property Campo1 As String = ""
        Public Property Campo2 As String = ""
        Public Property Campo3 As String = ""
        Public Property Campo4 As String = ""
        Public Property TituloCol1 As String = ""
        Public Property TituloCol2 As String = ""
        Public Property TituloCol3 As String = ""
        Public Property TituloCol4 As String = ""
        Public Property Retorno1 As String = ""
        Public Property Retorno2 As String = ""
        Public Property Retorno3 As String = ""
        Public Property Retorno4 As String = ""
        ''' <summary>
        ''' Every query of the list, including the characteristic check, runs on this connection, so
        ''' it must be open before Ativa.
        ''' </summary>
        Public Property DBConexao As ADODB.Connection
        Public Property DBClasse As Short
        Public Property Indice As Short

        ''' <summary>Values for the ? marks of Sql (used by the suite's own controls).</summary>
        Friend Parametros As Object() = {}

        ''' <summary>Table of the suite's characteristics (coded lists such as HSTSALAR).</summary>
        Friend Const TabCaracteristica As String = "CR_CARACTERISTICA"

        ''' <summary>
        ''' Sql is read as a characteristic code only if, once trimmed, it is non-empty, has no
        ''' space, is all upper case and exists in CR_CARACTERISTICA. A value like "FILIAL WHERE x =
        ''' 1" fails the space test, and AndAlso then skips the database count. The check is
        ''' repeated by Ativa, the dialog constructor and each row load, so every call is a fresh
        ''' query.
        ''' </summary>
        Friend Function fEhCaracteristica() As Boolean
            Dim s As String = Trim(Sql)
            Return s <> "" AndAlso s.IndexOf(" "c) < 0 AndAlso s = UCase(s) AndAlso fContaCaracteristica(s) > 0
        End Function

        Private Function fContaCaracteristica(ByVal sCod As String) As Integer
            ' The code goes in as a parameter, so quotes in Sql cannot alter the statement.
            Dim rs As ADODB.Recordset = fExecuta("SELECT COUNT(*) FROM " & TabCaracteristica & " WHERE carCodigo = ?", sCod)
            fContaCaracteristica = CInt(rs.Fields(0).Value)
            rs.Close()
        End Function

        ''' <summary>
        ''' Each value becomes an adVarChar input parameter of size 255, appended in argument order,
        ''' so the values fill the ? marks of sSql from left to right whatever their own type.
        ''' </summary>
        Private Function fExecuta(ByVal sSql As String, ByVal ParamArray aValores() As Object) As ADODB.Recordset
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = DBConexao
            cmd.CommandText = sSql
            For Each v As Object In aValores
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Return cmd.Execute()
        End Function

        ''' <summary>Rows of the list in the given order (False: by code, True: alphabetical).</summary>
        Friend Function fCarregaLinhas(ByVal fAlfa As Boolean, ByVal nCols As Integer) As List(Of String())
            Dim rs As ADODB.Recordset
            If fEhCaracteristica() Then
                ' A characteristic list always has two columns, item and description, and fAlfa
                ' picks which one it is sorted on.
                rs = fExecuta("SELECT carItem, carDescricao FROM " & TabCaracteristica & " WHERE carCodigo = ? ORDER BY " &
                              If(fAlfa, "carDescricao", "carItem"), Trim(Sql))
            Else
                ' The alphabetical order falls back to SqlOrdCod when SqlOrdAlfa is empty. Both
                ' are appended as written, so they must carry their own ORDER BY.
                Dim sOrdem As String = If(fAlfa AndAlso SqlOrdAlfa <> "", SqlOrdAlfa, SqlOrdCod)
                ' For example, Campo1 "A", Campo2 "B", Sql "T WHERE x = 1" and SqlOrdCod "ORDER BY
                ' A" give "SELECT A, B FROM T WHERE x = 1 ORDER BY A". Blank fields are dropped,
                ' so a later field moves left into their place.
                Dim sSelect As String = "SELECT " & String.Join(", ", fCampos()) & " FROM " & Sql & " " & sOrdem
                ' Without parameters the text runs directly on the connection; otherwise fExecuta
                ' binds Parametros to the ? marks.
                rs = If(Parametros.Length = 0, DBConexao.Execute(sSelect), fExecuta(sSelect, Parametros))
            End If
            Dim lista As New List(Of String())
            Do While Not rs.EOF
                ' nCols comes from the dialog's title count, so only the first nCols fields are
                ' read; for a characteristic it is 2.
                Dim a(nCols - 1) As String
                For i As Integer = 0 To nCols - 1
                    ' A NULL field becomes "", so the list items and Retorno values are never
                    ' Nothing.
                    a(i) = If(IsDBNull(rs.Fields(i).Value), "", CStr(rs.Fields(i).Value))
                Next
                lista.Add(a)
                rs.MoveNext()
            Loop
            rs.Close()
            Return lista
        End Function

        Private Function fCampos() As String()
            ' Field order is kept; blank or whitespace-only fields are left out.
            Return (From c In {Campo1, Campo2, Campo3, Campo4} Where Trim(c) <> "").ToArray()
        End Function

        ''' <summary>Opens the list; the chosen row (or none) is reported through Change.</summary>
        Public Sub Ativa()
            Dim aTitulos() As String
            Try
                If fEhCaracteristica() Then
                    ' These two headers match the two columns of the characteristic query.
                    aTitulos = {"Código", "Descrição"}
                Else
                    Dim n As Integer = fCampos().Length
                    ' Titles are cut to the number of non-blank fields so the column count matches
                    ' the SELECT. Titles are taken by position: with Campo2 blank and Campo3 set,
                    ' TituloCol2 heads the Campo3 column.
                    aTitulos = {TituloCol1, TituloCol2, TituloCol3, TituloCol4}.Take(n).ToArray()
                End If
                Dim aLinha() As String
                ' The dialog loads its rows in its constructor, so a query error there is caught
                ' below as well.
                Using dlg As New fPickList(Me, aTitulos)
                    aLinha = dlg.fEscolhe()
                End Using
                If aLinha Is Nothing Then
                    RaiseEvent Change(Indice, False)
                    Exit Sub
                End If
                ' Retorno1 is always set on a pick, and columns the list lacks come back as "".
                ' For example, a two-column list leaves Retorno3 and Retorno4 empty.
                Retorno1 = aLinha(0)
                Retorno2 = If(aLinha.Length > 1, aLinha(1), "")
                Retorno3 = If(aLinha.Length > 2, aLinha(2), "")
                Retorno4 = If(aLinha.Length > 3, aLinha(3), "")
                RaiseEvent Change(Indice, True)
            Catch ex As Exception
                ' Err.Number is reported when a VB runtime error set it; otherwise the code is 5.
                RaiseEvent TrapError(1, If(Err.Number <> 0, Err.Number, 5), ex.Message, "PL.Ativa")
            Finally
                ' The next search runs with only what its caller sets for it.
                Titulo = "" : Sql = "" : SqlOrdCod = "" : SqlOrdAlfa = "" : Parametros = {}
                Campo1 = "" : Campo2 = "" : Campo3 = "" : Campo4 = ""
                TituloCol1 = "" : TituloCol2 = "" : TituloCol3 = "" : TituloCol4 = ""
            End Try
        End Sub

    End Class

    ''' <summary>The pick list's modal window: order by code or name, type to locate, OK or Cancel.</summary>
    Friend Class fPickList
        Inherits Form

        ''' <summary>
        ''' The owning PL supplies the rows again each time the order changes.
        ''' </summary>
        Private ReadOnly oPL As PL
        ''' <summary>
        ''' nCols fixes both how many fields each row reads and which column sLocaliza may search.
        ''' </summary>
        Private ReadOnly nCols As Integer
        Friend ReadOnly lvLista As New ListView
        Friend ReadOnly txLocaliza As New TextBox
        Friend ReadOnly opCodigo As New RadioButton
        Friend ReadOnly opAlfa As New RadioButton
        Friend ReadOnly cmdOK As New Button
        Friend ReadOnly cmdCancela As New Button

        Friend Sub New(ByVal pl As PL, ByVal aTitulos() As String)
            oPL = pl
            nCols = aTitulos.Length
            Text = pl.Titulo
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False : MaximizeBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(460, 360)
            KeyPreview = True

            opCodigo.Text = "Código" : opCodigo.SetBounds(8, 8, 90, 20) : opCodigo.Checked = True
            opAlfa.Text = "Alfabética" : opAlfa.SetBounds(100, 8, 100, 20)
            ' Alphabetical order is offered only when there is an order for it: SqlOrdAlfa, or the
            ' description column of a characteristic.
            opAlfa.Enabled = pl.SqlOrdAlfa <> "" OrElse pl.fEhCaracteristica()
            txLocaliza.SetBounds(210, 8, 242, 20)
            lvLista.SetBounds(8, 34, 444, 284)
            lvLista.View = View.Details : lvLista.FullRowSelect = True : lvLista.HideSelection = False
            lvLista.MultiSelect = False
            For Each t As String In aTitulos
                ' The first column is 90 wide and every other column 330.
                lvLista.Columns.Add(t, If(lvLista.Columns.Count = 0, 90, 330))
            Next
            cmdOK.Text = "OK" : cmdOK.SetBounds(290, 326, 78, 26)
            cmdCancela.Text = "Cancelar" : cmdCancela.SetBounds(374, 326, 78, 26)
            ' Only Cancel closes the dialog by itself; OK goes through sConfirma, which refuses
            ' when nothing is selected.
            cmdCancela.DialogResult = DialogResult.Cancel
            AcceptButton = cmdOK : CancelButton = cmdCancela
            Controls.AddRange(New Control() {opCodigo, opAlfa, txLocaliza, lvLista, cmdOK, cmdCancela})

            ' CheckedChanged fires on opAlfa both when it is checked and when opCodigo takes the
            ' check from it, so the list reloads in either direction.
            AddHandler opAlfa.CheckedChanged, Sub() sCarrega()
            AddHandler txLocaliza.TextChanged, Sub() sLocaliza()
            AddHandler lvLista.DoubleClick, Sub() sConfirma()
            AddHandler cmdOK.Click, Sub() sConfirma()
            ' Rows are loaded in code order before the window is shown.
            sCarrega()
        End Sub

        Private Sub sCarrega()
            lvLista.BeginUpdate()
            lvLista.Items.Clear()
            ' Each reload runs a new query rather than re-sorting the rows already shown.
            For Each a As String() In oPL.fCarregaLinhas(opAlfa.Checked, nCols)
                lvLista.Items.Add(New ListViewItem(a))
            Next
            lvLista.EndUpdate()
            ' The first row is preselected so OK or Enter works without a click.
            If lvLista.Items.Count > 0 Then lvLista.Items(0).Selected = True
        End Sub

        ''' <summary>Selects the first row whose ordering column starts with the typed text.</summary>
        Private Sub sLocaliza()
            ' In alphabetical order the search runs on column 1 (name or description), otherwise
            ' on column 0. A one-column list always uses column 0.
            Dim iCol As Integer = If(opAlfa.Checked AndAlso nCols > 1, 1, 0)
            For Each it As ListViewItem In lvLista.Items
                ' Typing "jo" selects the first row whose column starts with "Jo", ignoring case,
                ' and MultiSelect off drops the previous selection. Empty text matches the first
                ' row, and no match leaves the selection as it was.
                If it.SubItems(iCol).Text.StartsWith(txLocaliza.Text, StringComparison.CurrentCultureIgnoreCase) Then
                    it.Selected = True
                    it.EnsureVisible()
                    Exit For
                End If
            Next
        End Sub

        Private Sub sConfirma()
            ' With no row selected the dialog stays open.
            If lvLista.SelectedItems.Count = 0 Then Exit Sub
            ' Setting DialogResult on a modal form closes it, so ShowDialog in fEscolhe returns
            ' OK.
            DialogResult = DialogResult.OK
        End Sub

        ''' <summary>Shows the list modally; the chosen row's values, or Nothing when cancelled.</summary>
        Friend Function fEscolhe() As String()
            If ShowDialog() <> DialogResult.OK Then Return Nothing
            ' OK is only reached with a selection, so item 0 exists.
            Dim it As ListViewItem = lvLista.SelectedItems(0)
            ' One text per column, so the array length equals the column count.
            Return (From s As ListViewItem.ListViewSubItem In it.SubItems Select s.Text).ToArray()
        End Function
    End Class
End Namespace
