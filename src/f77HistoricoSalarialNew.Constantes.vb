Partial Friend Class f77HistoricoSalarialNew

    ' Tab of SSTab2 with the bonus data.
    Private Const CR_HTab_Gratificacao As Short = 0

    ' Toolbar layouts (CR_SetBarra): while including, while editing, and the one Cancel restores.
    Private Const lsIncluiCancela As String = "2221102"
    Private Const lsEditaCancela As String = "2222102"
    Private Const lsOriginal As String = "1222201"

End Class
