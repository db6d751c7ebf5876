' The suite's older shared routines still used by the module (CRObsoletas).
Namespace Global

    Public Module CRObsoletas

        ' Global parameter 4 (salary table kind), read when a screen starts.
        Public P_tbsParGbl4 As Short

        ' Empties a grid: only its fixed (title) rows stay.
        Public Sub CR_sLimpaGrid(ByVal pGrid As Object)
            pGrid.Rows = pGrid.FixedRows + 1
            For c As Integer = 0 To pGrid.Cols - 1
                pGrid.TextMatrix(pGrid.FixedRows, c) = ""
            Next
        End Sub

    End Module

End Namespace
