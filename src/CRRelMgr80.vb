' CRRelMgr80: the maker's report manager. Collects what a screen asks of a report (file, selection
' formula, formulas, subreports, logon, destination) and hands it to the report engine
' (here its stand-in, RelatoriosStandIn.MotorRelatorio in stubs/Relatorios).
Namespace Global.CRRelMgr80

    ''' <summary>
    ''' Action uses this value to choose between the preview window and Exporta.
    ''' </summary>
    Public Enum crExpDestinationType
        crETDestWindow = 0
        crETDestDisk = 1
    End Enum

    Public Enum crExpFormatType
        crETFTText = 0
        crETFTSeparatedValues = 1
    End Enum

    ' A formula of a subreport: name and value.
    Public Class CRObjeto
        Public Nome As String = ""
        Public Valor As String = ""
    End Class

    ''' <summary>
    ''' Settings aimed at one subreport collect here; fSubAtual creates it on demand, or
    ''' AddSubRelatorio registers it.
    ''' </summary>
    Public Class CRSubRelatorio
        Public Nome As String = ""
        Public SeletionFormula As String = ""
        ''' <summary>
        ''' Holds CRObjeto items, which fPagina reads by late binding.
        ''' </summary>
        Public Formulas As New Collection
        Friend Logon As String = ""
    End Class

    ''' <summary>
    ''' Set ReportFileName, and optionally SubreportToChange before SelectionFormula, SetFormula or
    ''' LogOnServer, then call Action or Exporta. Failures come back as False with CodErro/MsgErro
    ''' rather than exceptions.
    ''' </summary>
    Public Class CRGerenciadorRelatorios
        Public ReportFileName As String = ""
        Public Destination As crExpDestinationType = crExpDestinationType.crETDestWindow
        Public PrintFormatType As crExpFormatType = crExpFormatType.crETFTText
        Public PrintFileName As String = ""
        ''' <summary>
        ''' After a call this is 0 on success, 20504 for a missing report file, 20545 for a
        ''' cancelled export, or 20500 when the report engine threw.
        ''' </summary>
        Public CodErro As Integer
        Public MsgErro As String = ""
        ' Preview window (CR77LibRelats.CR_s77SetRPreviewDim).
        Public WindowTitle As String = ""
        Public WindowWidth As Integer = 800
        Public WindowHeight As Integer = 600

        Private mSubreportToChange As String = ""
        Private mSelecao As String = ""
        Private mLogon As String = ""
        ''' <summary>
        ''' Main-report formulas are keyed by slot, so they reach the engine in ascending slot
        ''' order: SetFormula("x", 2) then SetFormula("y", 1) sends y, then x.
        ''' </summary>
        Private ReadOnly mFormulas As New SortedDictionary(Of Integer, String)
        Private ReadOnly mSubs As New List(Of CRSubRelatorio)

        ' The subreport that SelectionFormula, SetFormula and LogOnServer apply to ("" = main report).
        Public Property SubreportToChange As String
            Get
                Return mSubreportToChange
            End Get
            Set(ByVal value As String)
                ' Nothing becomes "", which fSubAtual reads as the main report.
                mSubreportToChange = If(value, "")
            End Set
        End Property

        Public Property SelectionFormula As String
            Get
                ' Even reading this for a subreport name not yet known registers that subreport
                ' through fSubAtual.
                Dim s As CRSubRelatorio = fSubAtual()
                Return If(s Is Nothing, mSelecao, s.SeletionFormula)
            End Get
            Set(ByVal value As String)
                Dim s As CRSubRelatorio = fSubAtual()
                If s Is Nothing Then mSelecao = If(value, "") Else s.SeletionFormula = If(value, "")
            End Set
        End Property

        Public Sub LogOnServer(ByVal pFonteDados As String, ByVal pUsuario As String, ByVal pSenha As String)
            ' Only the data source and user go into the text, for example "SRV / ADM".
            Dim txt As String = pFonteDados & " / " & pUsuario
            Dim s As CRSubRelatorio = fSubAtual()
            If s Is Nothing Then mLogon = txt Else s.Logon = txt
        End Sub

        ' pFormula is "Name=value"; pIndice is its slot (a later formula in the same slot replaces it).
        Public Sub SetFormula(ByVal pFormula As String, ByVal pIndice As Integer)
            Dim s As CRSubRelatorio = fSubAtual()
            If s Is Nothing Then
                mFormulas(pIndice) = pFormula
            Else
                ' The split is at the first "=": "Total= 10" gives Nome "Total" and Valor "10",
                ' and text without "=" becomes Nome with an empty Valor. Subreport formulas are
                ' appended in call order and have no slots.
                Dim p As Integer = InStr(pFormula, "=")
                s.Formulas.Add(New CRObjeto With {.Nome = Trim(If(p > 0, Left(pFormula, p - 1), pFormula)), .Valor = If(p > 0, Mid(pFormula, p + 1).Trim(), "")})
            End If
        End Sub

        Public Sub AddSubRelatorio(ByVal pSub As CRSubRelatorio)
            mSubs.Add(pSub)
        End Sub

        Public Sub ClearSubRelatorios()
            mSubs.Clear()
        End Sub

        Public Function GetNSubreports() As Integer
            Return mSubs.Count
        End Function

        Public Function GetNthSubreportName(ByVal pIndice As Integer) As String
            ' pIndice is zero-based in registration order; an index outside 0..GetNSubreports()-1
            ' throws.
            Return mSubs(pIndice).Nome
        End Function

        ' Runs the report: 1 (print) sends it to Destination - the preview window or PrintFileName.
        Public Function Action(ByVal pAcao As Integer) As Boolean
            ' A disk destination goes through Exporta, which asks for a file only when
            ' PrintFileName is empty.
            If Destination = crExpDestinationType.crETDestDisk Then Return Exporta(False)
            If Not fValida() Then Return False
            Try
                ' The window title falls back to the report file name.
                Global.RelatoriosStandIn.MotorRelatorio.MostraPrevia(If(WindowTitle = "", ReportFileName, WindowTitle), fPagina(), WindowWidth, WindowHeight)
                Return True
            Catch ex As Exception
                CodErro = 20500 : MsgErro = ex.Message
                Return False
            End Try
        End Function

        ' Writes the report to PrintFileName in PrintFormatType; pPerguntaArquivo asks the file first.
        Public Function Exporta(ByVal pPerguntaArquivo As Boolean) As Boolean
            ' Cancelling the dialog sets 20545 before any validation, so no engine call is made.
            If pPerguntaArquivo OrElse PrintFileName = "" Then
                Using dlg As New SaveFileDialog With {.FileName = PrintFileName}
                    If dlg.ShowDialog() <> DialogResult.OK Then
                        CodErro = 20545 : MsgErro = "Exportação cancelada."
                        Return False
                    End If
                    PrintFileName = dlg.FileName
                End Using
            End If
            ' Validation comes after the file is chosen, so a missing ReportFileName is reported
            ' only after the dialog.
            If Not fValida() Then Return False
            Try
                ' The flag is True for separated values and False for text.
                Global.RelatoriosStandIn.MotorRelatorio.Exporta(PrintFileName, PrintFormatType = crExpFormatType.crETFTSeparatedValues, fPagina())
                Return True
            Catch ex As Exception
                CodErro = 20500 : MsgErro = ex.Message
                Return False
            End Try
        End Function

        Private Function fValida() As Boolean
            ' Clearing first means a successful run leaves CodErro 0 and MsgErro "".
            CodErro = 0 : MsgErro = ""
            If Trim(ReportFileName) = "" Then
                CodErro = 20504 : MsgErro = "Arquivo do relatório não informado."
                Return False
            End If
            Return True
        End Function

        Private Function fSubAtual() As CRSubRelatorio
            If mSubreportToChange = "" Then Return Nothing
            For Each s As CRSubRelatorio In mSubs
                ' Names match ignoring case, so "Detalhe" finds a subreport registered as
                ' "DETALHE".
                If String.Equals(s.Nome, mSubreportToChange, StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            ' An unknown name is added as a new subreport, so later settings collect on it and
            ' fPagina passes it on.
            Dim novo As New CRSubRelatorio With {.Nome = mSubreportToChange}
            mSubs.Add(novo)
            Return novo
        End Function

        Private Function fPagina() As Global.RelatoriosStandIn.PedidoRelatorio
            Dim p As New Global.RelatoriosStandIn.PedidoRelatorio With {
                .Arquivo = ReportFileName, .Titulo = WindowTitle, .Selecao = mSelecao, .Conexao = mLogon}
            p.Formulas.AddRange(mFormulas.Values)
            For Each s As CRSubRelatorio In mSubs
                Dim f As New List(Of String)
                If s.Formulas IsNot Nothing Then
                    For Each o As Object In s.Formulas
                        ' Each formula goes back as "Nome=Valor", the same shape SetFormula takes.
                        f.Add(o.Nome & "=" & o.Valor)
                    Next
                End If
                p.Subrelatorios.Add(New Global.RelatoriosStandIn.PedidoRelatorio With {
                    .Arquivo = s.Nome, .Selecao = s.SeletionFormula, .Conexao = s.Logon, .Formulas = f})
            Next
            Return p
        End Function
    End Class
End Namespace
