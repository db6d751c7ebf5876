' CRToolBar80: the suite's screen toolbar (CRTBAR). Buttons by index: 1 SAI, 2 separator, 3 INCLUI, 4 EDITA,
' 5 EXCLUI, 6 SALVA, 7 CANCELA, 8 separator, 9 IMPRIME. CR_SetBarra's digits set indexes 3 to 9 in order:
' 0 hidden, 1 shown and enabled, 2 shown and disabled. SAI is always shown.
Namespace Global.CRToolBar80

    ''' <summary>Button indexes; the screens use many spellings for one button.</summary>
    Public Enum crEnumTBBotoes
        ''' <summary>
        ''' Names sharing a value are interchangeable: the methods taking these see only the number,
        ''' a slot in aItens from 1 to 9, and no name here maps to the separator slots 2 and 8.
        ''' </summary>
        SAI = 1
        INCLUI = 3
        CRTB_INCLUI = 3
        CR_TBINCLUI = 3
        crTBNovo = 3
        EDITA = 4
        ALTERA = 4
        CR_TBEDITA = 4
        TB_ALTERA = 4
        crAltera = 4
        crBtEditar = 4
        crTBAlterar = 4
        crTBEditar = 4
        crtbAltera = 4
        crtbEdita = 6
        crtbModificar = 4
        e4tbRegistro = 4
        tbEditar = 4
        tbPrimeiro = 4
        CRTB_PRIMEIRO = 4
        crTBPrimeiroRegisto = 4
        EXCLUI = 5
        CRTB_EXCLUI = 5
        CR_TBEXCLUI = 5
        TBBOTAOEXCLUIR = 5
        TB_DELETA = 5
        crBtExcluir = 5
        crtbExcluir = 4
        tbExcluir = 5
        crTBFicha = 5
        SALVA = 6
        TBBOTAOGRAVAR = 6
        TBSalvar = 6
        crBtSalvar = 6
        crGrava = 6
        crTBBotSal = 6
        crTBBotaoSALVA = 6
        crTBBotoesSALVA = 6
        crTBGrava = 6
        crTBOK = 6
        crTBSalvar = 6
        e6tbSalvar = 6
        tbGrava = 6
        tbGravar = 6
        CRTB_CONFIRMA = 6
        TBMAIS1PK = 6
        CANCELA = 7
        CRTB_CANCELA = 7
        CR_TBCANCELA = 7
        TB_CANCELA = 7
        crBtCancelar = 7
        crCancela = 7
        crTBBotCan = 7
        crTBBotaoCANCELAR = 7
        crTBCancela = 7
        crTBCancelar = 7
        e7tbCancelar = 7
        tbCancelar = 7
        tbbCancela = 7
        DESFAZ = 7
        tbLimpar = 7
        crTBZapear = 7
        TBRem = 7
        tbPesquisar = 7
        IMPRIME = 9
        TBImprimir = 9
        crBtImprimir = 9
    End Enum

    ''' <summary>Button state: 1 shown and enabled, 2 shown and disabled.</summary>
    Public Enum crEnumTBBotaoStatus
        ''' <summary>
        ''' sAplica reads only the number: 1 shows and enables, 2 or any other nonzero value shows
        ''' the button disabled, and 0, which has no name here, hides it.
        ''' </summary>
        ATIVO = 1
        CRTB_STHABILITADO = 1
        CR_TBBOTAO_ATIVADO = 1
        HABILITADO = 1
        TBBOTAO_ENABLE = 1
        TBENABLED = 1
        TB_VISIBLEHABILITADO = 1
        crBotaoAtivo = 1
        crTBBotaoStatusDESLIGADO = 1
        crHabilitado = 1
        crTBBotaoEnabled = 1
        crTBEnabled = 1
        crTBHabilita = 1
        crTBHabilitado = 1
        crtbAtivo = 1
        tbHabilitado = 1
        CRTB_STDESABILITADO = 2
        CR_TBBOTAO_DESATIVADO = 2
        TBDISABLED = 2
        crDesabilitado = 2
        crTBBotaoDisabled = 2
        crTBDesabilita = 2
    End Enum

    ''' <summary>Bare names the screens use for buttons and states.</summary>
    Public Module crTBNomes
        Public Const crTBSalva As crEnumTBBotoes = crEnumTBBotoes.SALVA
        Public Const crTBExclui As crEnumTBBotoes = crEnumTBBotoes.EXCLUI
        Public Const crTBEdita As crEnumTBBotoes = crEnumTBBotoes.EDITA
        Public Const crTBCancela As crEnumTBBotoes = crEnumTBBotoes.CANCELA
        Public Const crChama As crEnumTBBotoes = crEnumTBBotoes.INCLUI
        Public Const crNovo As crEnumTBBotoes = crEnumTBBotoes.EDITA
        Public Const crBtnEXIBE As crEnumTBBotoes = crEnumTBBotoes.EDITA
        Public Const crLocaliza As crEnumTBBotoes = crEnumTBBotoes.EXCLUI
        Public Const crCRTBanc As crEnumTBBotoes = crEnumTBBotoes.SALVA
        Public Const CR_BTN_FLECHA2 As crEnumTBBotoes = crEnumTBBotoes.CANCELA
        Public Const CR_DB_BUSCA As crEnumTBBotoes = crEnumTBBotoes.SALVA
        Public Const crLimpaGrid As crEnumTBBotoes = crEnumTBBotoes.CANCELA
        Public Const crBtnBUSCA As crEnumTBBotoes = crEnumTBBotoes.CANCELA
        Public Const crProximos As crEnumTBBotoes = crEnumTBBotoes.IMPRIME
        Public Const crTBAtiva As crEnumTBBotaoStatus = crEnumTBBotaoStatus.ATIVO
    End Module

    ''' <summary>
    ''' Wraps a ToolStrip in a user control; clicks and CR_ClicaBotao calls both end in the single
    ''' Clicado event, which names the button by its aChaves key rather than its index.
    ''' </summary>
    Public Class CRTBAR
        Inherits VBLibrary.VB6UserControl

        ''' <summary>Raised when a button is clicked or CR_ClicaBotao is called; Button.Key names it.</summary>
        Public Event Clicado(ByVal Button As VBLibrary.VB6Button)

        Private ReadOnly oBarra As New ToolStrip
        ''' <summary>
        ''' Ten slots for nine items: slot 0 stays Nothing so that each slot number equals the
        ''' button index used by the enum and by CR_SetBarra.
        ''' </summary>
        Private ReadOnly aItens(9) As ToolStripItem
        Private fTitulos As Boolean = True

        ''' <summary>
        ''' An empty key marks a separator and the unused slot 0; the keys also become the buttons'
        ''' Names and the Key passed with Clicado, while aTitulos, in the same order, gives their
        ''' captions.
        ''' </summary>
        Private Shared ReadOnly aChaves() As String = {"", "SAI", "", "INCLUI", "EDITA", "EXCLUI", "SALVA", "CANCELA", "", "IMPRIME"}
        Private Shared ReadOnly aTitulos() As String = {"", "Sair", "", "Incluir", "Editar", "Excluir", "Salvar", "Cancelar", "", "Imprimir"}

        Public Sub New()
            oBarra.Dock = DockStyle.Fill
            oBarra.GripStyle = ToolStripGripStyle.Hidden
            oBarra.ImageScalingSize = New Size(16, 16)
            ' Items are added in index order, so their order on the bar is the index order.
            For i As Integer = 1 To 9
                If aChaves(i) = "" Then
                    aItens(i) = New ToolStripSeparator
                Else
                    Dim b As New ToolStripButton(aTitulos(i))
                    b.Name = aChaves(i)
                    ' The Tag carries the index back to sBotao_Click, which routes the click
                    ' through CR_ClicaBotao.
                    b.Tag = i
                    b.Image = fDesenhaIcone(aTitulos(i))
                    b.TextImageRelation = TextImageRelation.ImageAboveText
                    b.ToolTipText = aTitulos(i)
                    AddHandler b.Click, AddressOf sBotao_Click
                    aItens(i) = b
                End If
                ' Until CR_SetBarra describes the screen, only SAI is shown.
                aItens(i).Visible = (i = 1)
                oBarra.Items.Add(aItens(i))
            Next
            Controls.Add(oBarra)
        End Sub

        ''' <summary>
        ''' Draws a 16 by 16 placeholder, matching ImageScalingSize, with a grey border and the
        ''' first letter of the caption; only button captions, never empty, reach it.
        ''' </summary>
        Private Shared Function fDesenhaIcone(ByVal sTitulo As String) As Bitmap
            Dim bmp As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold)
                g.DrawRectangle(Pens.DimGray, 0, 0, 15, 15)
                g.DrawString(sTitulo.Substring(0, 1), f, Brushes.Navy, 2, 1)
            End Using
            Return bmp
        End Function

        Private Sub sBotao_Click(ByVal sender As Object, ByVal e As EventArgs)
            CR_ClicaBotao(CInt(CType(sender, ToolStripItem).Tag))
        End Sub

        ''' <summary>Sets indexes 3 to 9 from the digits of sModo (missing digits hide the button).</summary>
        Public Sub CR_SetBarra(ByVal sModo As String)
            For i As Integer = 3 To 9
                ' Digit k of sModo (1-based) sets index k + 2. For "1120002": INCLUI and EDITA
                ' enabled, EXCLUI disabled, SALVA, CANCELA and separator 8 hidden, IMPRIME
                ' disabled. A missing or non-digit character gives 0, since Val of it is 0, and
                ' hides its button.
                Dim sDig As String = If(i - 2 <= Len(sModo), Mid(sModo, i - 2, 1), "0")
                sAplica(i, CInt(Val(sDig)))
            Next
        End Sub

        Public Sub CR_SetBotao(ByVal Botao As crEnumTBBotoes, ByVal Status As crEnumTBBotaoStatus)
            ' Indexes outside 1 to 9 are ignored; within range the status number goes to sAplica
            ' unchanged.
            If Botao >= 1 AndAlso Botao <= 9 Then sAplica(Botao, Status)
        End Sub

        Private Sub sAplica(ByVal i As Integer, ByVal iStatus As Integer)
            aItens(i).Visible = (iStatus <> 0)
            ' Separators are always left enabled, so only their visibility follows the status.
            aItens(i).Enabled = (iStatus = 1) OrElse TypeOf aItens(i) Is ToolStripSeparator
        End Sub

        ''' <summary>True when the button is shown and enabled.</summary>
        Public Function CR_BotaoAtivo(ByVal Botao As crEnumTBBotoes) As Boolean
            If Botao < 1 OrElse Botao > 9 Then Return False
            ' Available is the item's own visibility setting, which, unlike Visible, does not turn
            ' False just because the toolbar itself is not on screen.
            Return aItens(Botao).Available AndAlso aItens(Botao).Enabled
        End Function

        ''' <summary>Raises Clicado for the button as a click would, whatever its state.</summary>
        Public Sub CR_ClicaBotao(ByVal Botao As crEnumTBBotoes)
            ' Separators and out-of-range indexes raise nothing; hidden or disabled buttons still
            ' raise the event, since no state is checked.
            If Botao < 1 OrElse Botao > 9 OrElse aChaves(Botao) = "" Then Exit Sub
            ' A new button object each time, with only its Key set here.
            Dim oBotao As New VBLibrary.VB6Button
            oBotao.Key = aChaves(Botao)
            RaiseEvent Clicado(oBotao)
        End Sub

        ''' <summary>Shows the buttons' titles under their icons, or icons only.</summary>
        Public Sub CR_MostraTitulo(ByVal Mostra As Boolean)
            fTitulos = Mostra
            ' Slot 0 is Nothing and fails the TypeOf test, as do the separators, so only the seven
            ' buttons change.
            For Each it As ToolStripItem In aItens
                If TypeOf it Is ToolStripButton Then
                    it.DisplayStyle = If(Mostra, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
                End If
            Next
        End Sub

        ''' <summary>Set by screens opened only to pick a record (they check their own mode before editing).</summary>
        Public Property CR_PermiteSelecao As Boolean

    End Class
End Namespace
