' The suite's help access: opens the module's help file in the help viewer (stand-in: stubs/Ajuda).
Public Module CR77LibHHelp

    Public Sub CR_s77ObtemAjuda(ByVal pArquivoAjuda As String)
        VisualizadorAjuda.Ajuda.Abre(pArquivoAjuda)
    End Sub

End Module
