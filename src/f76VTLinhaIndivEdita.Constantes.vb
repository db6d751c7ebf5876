Partial Friend Class f76VTLinhaIndivEdita

    ' Toolbar button that Enter in the number of fares stands for (save).
    Private Const crCommand As CRToolBar80.crEnumTBBotoes = CRToolBar80.crEnumTBBotoes.SALVA

End Class
