''' <summary>
''' The VT computation's shared record (vT) and the preparation of LINHA_PRECO_ATUAL, the fare of
''' each line that the voucher screens (f77VTUtilizacaoVale, f77VTApuracaoCusto) join.
''' </summary>
Module CRVTPassagem

    ''' <summary>Period and voucher type of a VT run, set by the screen before CR_fTratPassAtu.</summary>
    Public Structure CRVT_tCalculo
        ' Period start and end as typed (dd/mm/yyyy).
        Dim dtInicio As Object
        Dim dtFim As Object
        ' True normal vouchers; False complementary vouchers of line LinCompl only.
        Dim TpVale As Boolean
        Dim LinCompl As String
        ' Date the fares were searched at (set by CR_fTratPassAtu).
        Dim DtPesq As Object
    End Structure

    Public vT As CRVT_tCalculo

    ''' <summary>
    ''' Rebuilds the company's LINHA_PRECO_ATUAL with each line's fare in force on the period's
    ''' last day (vT.dtFim, kept in vT.DtPesq): the LINHA_PRECO row with the latest date not after
    ''' it. A complementary run takes only line vT.LinCompl. Returns the number of lines priced,
    ''' or -1 (invalid date, no fare, error) to stop the run.
    ''' </summary>
    Public Function CR_fTratPassAtu() As Integer
        Dim vData As Object = CES_fData(vT.dtFim)
        If IsDBNull(vData) Then
            MsgBox6("Data final do período inválida!", MsgBoxStyle.Information, "Crítica")
            Return -1
        End If
        vT.DtPesq = vData
        Try
            Dim sEmp As String = CR77LibLogin.HSIS.CodEmpresa & ""
            CR77Lib.CRL_Executa("DELETE FROM LINHA_PRECO_ATUAL WHERE lpaCodEmpresa = ?", sEmp)
            Dim sSql As String = "INSERT INTO LINHA_PRECO_ATUAL (lpaCodEmpresa, lpaCodLinha, lpaValorPassagem)" &
                " SELECT ?, P.lprCodLinha, P.lprValorPassagem FROM LINHA_PRECO P" &
                " WHERE P.lprDataPreco = (SELECT MAX(Q.lprDataPreco) FROM LINHA_PRECO Q" &
                " WHERE Q.lprCodLinha = P.lprCodLinha AND Q.lprDataPreco <= ?)"
            Dim n As Integer
            If vT.TpVale Then
                n = CR77Lib.CRL_Executa(sSql, sEmp, vData)
            Else
                n = CR77Lib.CRL_Executa(sSql & " AND P.lprCodLinha = ?", sEmp, vData, Trim(vT.LinCompl & ""))
            End If
            If n = 0 Then
                MsgBox6("Nenhuma linha tem preço de passagem vigente em " & Format(CDate(vData), "dd/MM/yyyy") & "!", MsgBoxStyle.Information, "Crítica")
                Return -1
            End If
            Return n
        Catch ex As Exception
            CR77Lib.oErr.CR_TrataErros(Err.Number, ex.Message, 16, "Função: CR_fTratPassAtu")
            Return -1
        End Try
    End Function

End Module
