Partial Class f77EnquadramentoSalarial

    ' A field value as Double, 0 when it is Null.
    Private Function IsDBNullToDouble(ByVal pValor As Object) As Double
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return 0
        Return CDbl(pValor)
    End Function

End Class
