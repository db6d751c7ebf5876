' CRHstSal80: the dialog of CRHistoricoSalarial.CR_PedeDadosHistorico - date and reason (a code of the
' "HSTSALAR" characteristic) of a salary/bonus change, or, where allowed, no history for it.
Namespace Global.CRHstSal80

    Friend Class fDadosHistorico
        Inherits System.Windows.Forms.Form

        Private ReadOnly mHist As CRHistoricoSalarial
        Private ReadOnly txData As New TextBox With {.Left = 130, .Top = 12, .Width = 90}
        Private ReadOnly txMotivo As New TextBox With {.Left = 130, .Top = 42, .Width = 60}
        Private ReadOnly lblMotivo As New Label With {.Left = 195, .Top = 45, .Width = 220}
        Private ReadOnly chkDispensa As New CheckBox With {.Left = 12, .Top = 72, .Width = 300, .Text = "Não gerar histórico desta alteração"}
        Private ReadOnly btnOk As New Button With {.Left = 250, .Top = 105, .Width = 80, .Text = "OK"}
        Private ReadOnly btnCancela As New Button With {.Left = 335, .Top = 105, .Width = 80, .Text = "Cancelar"}
        Friend Resposta As crEnumHSTipoRetorno = crEnumHSTipoRetorno.CR_fRetornoCancelar

        Friend Sub New(ByVal pHist As CRHistoricoSalarial)
            mHist = pHist
            Text = "Dados do Histórico Salarial"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False : MinimizeBox = False
            ClientSize = New Size(430, 140)
            Controls.AddRange(New Control() {New Label With {.Left = 12, .Top = 15, .Width = 115, .Text = "Data da alteração:"}, txData,
                New Label With {.Left = 12, .Top = 45, .Width = 115, .Text = "Motivo:"}, txMotivo, lblMotivo, chkDispensa, btnOk, btnCancela})
            AcceptButton = btnOk : CancelButton = btnCancela
            Dim d As Object = CRHistoricoSalarial.fData(pHist.CR_aDataAlteracao)
            txData.Text = If(IsDBNull(d), Format(Today, "dd/MM/yyyy"), Format(d, "dd/MM/yyyy"))
            ' In real-time mode the caller has set the date of the change.
            txData.ReadOnly = (pHist.CR_iModoDoHistorico = crEnumHSModoHistorico.MHORealTime AndAlso Not IsDBNull(d))
            txMotivo.Text = pHist.CR_aCodMotivo
            chkDispensa.Enabled = pHist.CR_iPodeDispensar
            AddHandler txMotivo.TextChanged, Sub() lblMotivo.Text = fDescrMotivo()
            AddHandler chkDispensa.CheckedChanged, Sub()
                                                       txData.Enabled = Not chkDispensa.Checked
                                                       txMotivo.Enabled = Not chkDispensa.Checked
                                                   End Sub
            AddHandler btnOk.Click, AddressOf btnOk_Click
            AddHandler btnCancela.Click, Sub() Close()
            lblMotivo.Text = fDescrMotivo()
        End Sub

        Private Function fDescrMotivo() As String
            If Trim(txMotivo.Text) = "" Then Return ""
            Return "" & CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(txMotivo.Text))
        End Function

        ' Through the library's message box, like every other message of the program.
        Private Sub sAviso(ByVal pTexto As String)
            CR77Lib.oErr.CRL_Caixa(pTexto, MsgBoxStyle.Exclamation, Text)
        End Sub

        Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If chkDispensa.Checked Then
                mHist.CR_aDataAlteracao = ""
                mHist.CR_aCodMotivo = ""
                Resposta = crEnumHSTipoRetorno.crHSDispensaHistorico
                Close()
                Exit Sub
            End If
            Dim d As Object = CRHistoricoSalarial.fData(txData.Text)
            If IsDBNull(d) Then
                sAviso("Data da alteração inválida.") : txData.Focus() : Exit Sub
            End If
            Dim lim As Object = CRHistoricoSalarial.fData(mHist.CR_iDataLimite)
            If Not IsDBNull(lim) AndAlso CDate(d) < CDate(lim) Then
                sAviso("A data da alteração não pode ser anterior a " & Format(lim, "dd/MM/yyyy") & ".")
                txData.Focus() : Exit Sub
            End If
            If fDescrMotivo() = "" Then
                sAviso("Informe um motivo de alteração salarial válido.") : txMotivo.Focus() : Exit Sub
            End If
            mHist.CR_aDataAlteracao = Format(d, "dd/MM/yyyy")
            mHist.CR_aCodMotivo = Trim(txMotivo.Text)
            Resposta = crEnumHSTipoRetorno.crHSGeraHistorico
            Close()
        End Sub
    End Class
End Namespace
