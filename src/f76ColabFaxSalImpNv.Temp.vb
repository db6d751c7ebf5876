' TEMPORARY (lead): lets the build through until the real sImprime lands in f76ColabFaxSalImpNv.Imprime.vb.
Partial Friend Class f76ColabFaxSalImpNv
    Private Sub sImprime()
    End Sub
End Class
