' CR77LibRelats: report helpers of the maker's library.
Namespace Global.CR77LibRelats
    Public Module modRelats
        ' Sets the title and size of the report manager's preview window.
        Public Sub CR_s77SetRPreviewDim(ByVal pRelatorio As CRRelMgr80.CRGerenciadorRelatorios, ByVal pTitulo As String)
            pRelatorio.WindowTitle = pTitulo
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            pRelatorio.WindowWidth = CInt(area.Width * 0.9)
            pRelatorio.WindowHeight = CInt(area.Height * 0.9)
        End Sub
    End Module
End Namespace
