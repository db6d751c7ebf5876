' CRSelFilial80: the suite's branch picker (CRFILIAL), a combo of the company's FILIAL rows. Choosing an entry
' gives its number in CR_NroFilial (0 for "TODAS") and raises Resposta(True); the "select" line raises Resposta(False).
Namespace Global.CRSelFilial80

    Public Enum crEnumFilialModoCarga
        todas = 0
    End Enum

    ''' <summary>
    ''' Set CR_DBConexao, CR_CodEmpresa and the Inclui flags, then call CR_Carrega. The combo items
    ''' and aNros are filled side by side, so the list index maps each entry to its number.
    ''' </summary>
    Public Class CRFILIAL
        Inherits VBLibrary.VB6UserControl

        Public Event Resposta(ByVal pModo As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)

        Private ReadOnly cbFilial As New ComboBox
        ''' <summary>
        ''' aNros(i) holds the number of combo item i: -1 for the select line, 0 for TODAS,
        ''' otherwise filNroFilial.
        ''' </summary>
        Private ReadOnly aNros As New List(Of Integer)

        Public Property CR_DBConexao As ADODB.Connection
        Public Property CR_DBClasse As Short
        Public Property CR_CodEmpresa As String = ""
        Public Property CR_UsrNome As String = ""
        Public Property CR_UsrNivel As Short
        Public Property CR_TipoRestricao As Short
        Public Property CR_ModoDeCarga As crEnumFilialModoCarga
        Public Property CR_IncluiTODAS As Boolean
        Public Property CR_IncluiMsgSelecao As Boolean
        Public Property CR_NroFilial As Integer

        Public Sub New()
            cbFilial.DropDownStyle = ComboBoxStyle.DropDownList
            cbFilial.Dock = DockStyle.Fill
            Controls.Add(cbFilial)
            AddHandler cbFilial.SelectedIndexChanged, AddressOf cbFilial_SelectedIndexChanged
        End Sub

        ''' <summary>Fills the combo with the company's branches (-1: select line, 0: TODAS).</summary>
        Public Sub CR_Carrega()
            Try
                cbFilial.Items.Clear()
                aNros.Clear()
                ' The select line comes first, then TODAS, then the branches in number order.
                If CR_IncluiMsgSelecao Then sAdiciona(-1, "<Selecione a filial>")
                If CR_IncluiTODAS Then sAdiciona(0, "TODAS")
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = CR_DBConexao
                cmd.CommandText = "SELECT filNroFilial, filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? ORDER BY filNroFilial"
                ' The company code is bound as an adVarChar parameter of size 20.
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 20, CR_CodEmpresa))
                Dim rs As ADODB.Recordset = cmd.Execute()
                Do While Not rs.EOF
                    ' The text is "number - name": branch 3 named "Centro" shows "3 - Centro", and
                    ' a NULL name gives "3 - ".
                    sAdiciona(CInt(rs.Fields(0).Value), CStr(rs.Fields(0).Value) & " - " & If(IsDBNull(rs.Fields(1).Value), "", CStr(rs.Fields(1).Value)))
                    rs.MoveNext()
                Loop
                rs.Close()
                ' Setting index 0 raises SelectedIndexChanged, so Resposta fires during the load:
                ' False if the select line is first, True otherwise.
                If cbFilial.Items.Count > 0 Then cbFilial.SelectedIndex = 0
            Catch ex As Exception
                ' Errors are reported with Tipo 1.
                RaiseEvent Erro(If(Err.Number <> 0, Err.Number, 5), ex.Message, "CRFILIAL.CR_Carrega", 1)
            End Try
        End Sub

        Private Sub sAdiciona(ByVal iNro As Integer, ByVal sTexto As String)
            aNros.Add(iNro)
            cbFilial.Items.Add(sTexto)
        End Sub

        Private Sub cbFilial_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            ' The index is -1 right after Items.Clear.
            If cbFilial.SelectedIndex < 0 Then Exit Sub
            Dim iNro As Integer = aNros(cbFilial.SelectedIndex)
            ' Math.Max maps the select line's -1 to 0, the same as TODAS, so only Resposta's flag
            ' tells them apart: -1 gives False and 0 gives True.
            CR_NroFilial = Math.Max(iNro, 0)
            RaiseEvent Resposta(iNro >= 0)
        End Sub

    End Class
End Namespace
