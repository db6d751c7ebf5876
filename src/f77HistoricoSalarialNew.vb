' Fills two flex grids from history record sets and clears the entry fields of the form's two edit
' panels. sMostraGridGR and sMostraGridRC follow one pattern: copy lCodPessoa into oHistGrad or
' oHistComp, call MontaSet, write one grid row per record while Retorno is 0, and advance with
' LeProximo. Both show an hourglass while loading and pass runtime errors to
' CR77Lib.oErr.CR_TrataErros, whose verdict decides whether to continue. sLimpaTela takes a
' selector so one routine resets either panel.
Option Strict Off
Option Explicit On
imports VB = Microsoft.VisualBasic
#Const EnableConFIN = False
#Const EnableMetodoNovo = True
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77HistoricoSalarialNew
	Inherits VBLibrary.VB6Form

    Dim lfLoading As Boolean
    Dim liModoEdicao As Short
    Dim lMatricula As Integer
    ''' <summary>
    ''' Person code copied into the record set in both grid routines, so it must be set before
    ''' either of them is called.
    ''' </summary>
    Dim lCodPessoa As Integer
    Dim iNroFilial As Short
    Dim IdDataAltOriginal As Boolean

    'Required by the Windows Form Designer
    Dim components As System.ComponentModel.IContainer

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

    Public opConfIncorporada As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    'UPGRADE_WARNING: TabStrip control SSTab2 has been upgraded to TabStrip control SSTab2 with 3 TabPages.
    'UPGRADE_WARNING: TabStrip control SSTab1 has been upgraded to TabStrip control SSTab1 with 4 TabPages.

    Private Sub sMostraGridGR()
        ' e is the grid row being written, starting at 1 so row 0 is never overwritten; f holds
        ' the error handler's verdict.
        Dim e, f As Short
        On Error GoTo L0
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        grGrade.Enabled = True
        CRObsoletas.CR_sLimpaGrid(grGrade)
        With oHistGrad
            .CodPessoa = lCodPessoa
            ' CodPessoa and TotalSet are assigned before MontaSet is called. Rows are written only
            ' while Retorno stays 0, so an empty set leaves the grid cleared and unfilled.
            .TotalSet = True
            .MontaSet()
            e = 1
            Do While .Retorno = 0
                grGrade.Row = e
                grGrade.Col = 0
                grGrade.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grGrade.Text = VBLibrary.VB6Methods.Format6(.DataAlteracao, "dd/mm/yyyy", 0, 0)
                grGrade.Col = 1
                grGrade.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grGrade.Text = .TipoAlteracao
                grGrade.Col = 2
                grGrade.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grGrade.Text = .Condicao
                e = e + 1
                ' Grows the grid one row ahead. With Rows = 3, writing the second record makes e =
                ' 3, and 3 > 2, so Rows becomes 4 and a free row is ready for the next record.
                If e > grGrade.Rows - 1 Then
                    grGrade.Rows = e + 1
                End If
                .LeProximo()
            Loop
        End With
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L0:
        f = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        ' A verdict of 5 resumes at the statement after the one that failed, staying inside the
        ' loop. Any other verdict restores the pointer and leaves the grid filled only up to the
        ' failure.
        If f = 5 Then
            Resume Next
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub sMostraGridRC()
        Dim e, f As Short
        On Error GoTo L0
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        grRem.Enabled = True
        CRObsoletas.CR_sLimpaGrid(grRem)
        With oHistComp
            .CodPessoa = lCodPessoa
            .TotalSet = True
            .MontaSet()
            e = 1
            Do While .Retorno = 0
                grRem.Row = e
                grRem.Col = 0
                grRem.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grRem.Text = VBLibrary.VB6Methods.Format6(.DataAlteracao, "dd/mm/yyyy", 0, 0)
                grRem.Col = 1
                grRem.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grRem.Text = .TipoAlteracao
                grRem.Col = 2
                grRem.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grRem.Text = .Denominacao
                grRem.Col = 3
                grRem.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                ' Amounts get thousands grouping and two decimals in the current locale's
                ' separators. For example, 1234.5 becomes 1,234.50 with US separators.
                grRem.Text = VBLibrary.VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                e = e + 1
                If e > grRem.Rows - 1 Then
                    grRem.Rows = e + 1
                End If
                .LeProximo()
            Loop
        End With
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L0:
        f = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If f = 5 Then
            Resume Next
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub sLimpaTela(ByVal pQual As Short)
        ' pQual 0 re-enables and clears the first panel's fields, including the document fields.
        ' Any other value does the same for the fields prefixed txHG.
        If pQual = 0 Then
            txeData.Enabled = True
            txMotivoAlter.Enabled = True
            txMotivoAlter.Text = ""
            lblHSMotivo.Caption = ""
            txeData.Text = ""
            txCodCargo.Text = ""
            txCodGrupo.Text = ""
            txClasse.Text = ""
            txNroNivel.Text = ""
            txCodTabela.Text = ""
            txValor.Text = ""
            txVarPercentual.Text = ""
            txCodEmpresa.Text = ""
            txNroFilial.Text = ""
            txNroMatric.Text = ""
            txNroRegistro.Text = ""
            txNumeroDocumento.Text = ""
            txTipoDocumento.Text = ""
            lblTipoDocumento.Caption = ""
            txeDataDocumento.Text = ""
            txtObservacaoDoc.Text = ""
        Else
            txeHGData.Enabled = True
            txHGCodMotivo.Enabled = True
            txHGCodGratif.Enabled = True
            txHGCodTab.Enabled = True
            lblHGMotivo.Caption = ""
            txeHGData.Text = ""
            txHGCodTab.Text = ""
            txHGDataVigencia.Text = ""
            txHGCodGratif.Text = ""
            txHGDenomGratif.Text = ""
            txHGValor.Text = ""
            txHGVarPercentual.Text = ""
            txHGCodMotivo.Text = ""
            txHGCodEmpresa.Text = ""
            txHGNroFilial.Text = ""
            txHGNroMatricula.Text = ""
            txHGNroRegistro.Text = ""
        End If
    End Sub
End Class
