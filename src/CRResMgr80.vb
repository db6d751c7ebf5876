' CRResMgr80: the suite's text summary of a run (CRGerenciadorResumos): lines written to a text file in the
' temporary folder and shown in a window on request.
Namespace Global.CRResMgr80

    Public Enum crEnumRESNomeArquivo
        ''' <summary>File name followed by the station number: Nome_0001.txt.</summary>
        crRes_SoComputador = 1
    End Enum

    Public Class CRGerenciadorResumos
        Implements IDisposable

        Public Property CR_Titulo As String = ""
        Public Property CR_NroEstacao As Integer
        Public Property CR_NomeArquivo As String = ""
        Public Property CR_Formato As crEnumRESNomeArquivo = crEnumRESNomeArquivo.crRes_SoComputador
        Public Property CR_DirTemp As String = ""

        Private fIniciado As Boolean
        Private fJanela As Form

        ''' <summary>Full path of the summary file.</summary>
        Friend ReadOnly Property CR_Arquivo As String
            Get
                Dim sDir As String = If(CR_DirTemp = "", IO.Path.GetTempPath(), CR_DirTemp)
                Return IO.Path.Combine(sDir, CR_NomeArquivo & "_" & Right("0000" & CR_NroEstacao, 4) & ".txt")
            End Get
        End Property

        ''' <summary>Adds a line; the first line of a summary starts a new file headed by the title.</summary>
        Public Sub CR_GravaTexto(ByVal Texto As String)
            If Not fIniciado Then
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(CR_Arquivo))
                IO.File.WriteAllText(CR_Arquivo, CR_Titulo & vbCrLf & vbCrLf)
                fIniciado = True
            End If
            IO.File.AppendAllText(CR_Arquivo, Texto & vbCrLf)
        End Sub

        ''' <summary>Shows the summary file; Modal waits until the window is closed.</summary>
        Public Sub CR_ExibeResumo(ByVal Modal As Boolean)
            fJanela = New Form With {.Text = CR_Titulo, .Size = New Size(760, 480), .StartPosition = FormStartPosition.CenterScreen}
            fJanela.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
                .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0!),
                .Text = If(IO.File.Exists(CR_Arquivo), IO.File.ReadAllText(CR_Arquivo), "")})
            If Modal Then
                fJanela.ShowDialog()
                fJanela.Dispose()
                fJanela = Nothing
            Else
                fJanela.Show()
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            fJanela = Nothing
        End Sub
    End Class

End Namespace
