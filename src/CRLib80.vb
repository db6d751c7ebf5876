' The suite's general library (CRLib80).
Namespace Global.CRLib80

    Public Enum crEnumValCompetencia As Short
        crValCompetenciaOk = 0
        CpCompetenciaErrada = 1
    End Enum

    Public Class CRBiblioteca
        ' What the user typed in a masked box, without the mask's literals and prompt characters
        ' ("" when nothing was typed).
        Public Shared Function GetTextBoxValue(ByVal pControle As Object) As String
            Dim s As String = CStr(CallByName(pControle, "Text", CallType.Get)) & ""
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In s
                If Char.IsLetterOrDigit(c) Then sb.Append(c)
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace
