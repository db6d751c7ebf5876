' The suite's SQL translator: turns the code's generic SQL, whose values are marked by type
' ($[text], %integer, #double, @date), into the SQL of the connected database (MariaDB).
Namespace Global.CRSql80

    ''' <summary>
    ''' Keeps the result and the error of the most recent CR_Traduz call, so a caller translates
    ''' first and then reads CR_SQLGerado or CR_MsgErro; each call overwrites both.
    ''' </summary>
    Public Class CRSql

        Private mSQLGerado As String = ""
        Private mMsgErro As String = ""

        ' The statement produced by the last CR_Traduz.
        Public ReadOnly Property CR_SQLGerado() As String
            Get
                Return mSQLGerado
            End Get
        End Property

        ' Why the last CR_Traduz failed ("" when it succeeded).
        Public ReadOnly Property CR_MsgErro() As String
            Get
                Return mMsgErro
            End Get
        End Property

        ' Translates pSQL; False (with CR_MsgErro) when a marker holds no valid value.
        ' Text inside plain quotes is copied as it is.
        Public Function CR_Traduz(ByVal pSQL As String, Optional ByVal pMostraErro As Boolean = False) As Boolean
            Dim sb As New System.Text.StringBuilder()
            Dim i As Integer = 0
            Dim n As Integer
            Dim s As String = pSQL & ""
            mMsgErro = ""
            ' Set before any scanning so that, if a marker fails, CR_SQLGerado still holds the
            ' untranslated input, which the error dialog below also shows.
            mSQLGerado = s
            Try
                ' Each branch consumes one literal, marker or plain character and moves i past it;
                ' the markers write their converted value into sb in place of the marker text.
                While i < s.Length
                    Dim c As Char = s(i)
                    If c = "'"c Then
                        ' plain literal: copy up to its closing quote ('' stays inside)
                        n = i + 1
                        While n < s.Length
                            If s(n) = "'"c Then
                                ' A doubled quote is an escaped quote and does not close the
                                ' literal: in 'it''s' the scan skips the pair and stops at the
                                ' final quote. An unclosed literal runs to the end of the
                                ' statement and is copied whole, the Min below keeping the copy
                                ' inside the string.
                                If n + 1 < s.Length AndAlso s(n + 1) = "'"c Then
                                    n += 2
                                    Continue While
                                End If
                                Exit While
                            End If
                            n += 1
                        End While
                        sb.Append(s, i, Math.Min(n + 1, s.Length) - i)
                        i = n + 1
                    ElseIf c = "$"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "["c Then
                        ' The first ] after the marker closes it, so the text of a $[ ] marker
                        ' cannot itself contain ]; error positions here and in Numero and Data are
                        ' 1-based.
                        n = s.IndexOf("]"c, i + 2)
                        If n < 0 Then Throw New FormatException("Marcador $[ sem ] na posição " & (i + 1))
                        sb.Append(Texto(s.Substring(i + 2, n - i - 2)))
                        i = n + 1
                    ElseIf c = "%"c Then
                        n = i + 1
                        ' One leading sign is allowed; a % followed by no digits gives an empty or
                        ' bare-sign value, which Numero rejects, ending the translation with
                        ' False.
                        If n < s.Length AndAlso (s(n) = "-"c OrElse s(n) = "+"c) Then n += 1
                        While n < s.Length AndAlso Char.IsDigit(s(n))
                            n += 1
                        End While
                        sb.Append(Numero(s.Substring(i + 1, n - i - 1), False, i))
                        i = n
                    ElseIf c = "#"c Then
                        n = FimNumero(s, i + 1)
                        sb.Append(Numero(s.Substring(i + 1, n - i - 1), True, i))
                        i = n
                    ElseIf c = "@"c Then
                        ' Matches optional spaces, then three groups of up to four digits split by
                        ' /, - or ., then an optional time with optional seconds and AM/PM; only
                        ' group 1, without the leading spaces, goes to Data.
                        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(s.Substring(i + 1),
                            "^\s*(\d{1,4}[/\-.]\d{1,2}[/\-.]\d{1,4}(\s+\d{1,2}:\d{2}(:\d{2})?(\s*[AaPp][Mm])?)?)")
                        If m.Success Then
                            sb.Append(Data(m.Groups(1).Value, i))
                            ' m.Length includes the leading spaces, so they are consumed along
                            ' with the date.
                            i += 1 + m.Length
                        Else
                            ' an empty date is written as NULL
                            sb.Append("NULL")
                            i += 1
                        End If
                    Else
                        sb.Append(c)
                        i += 1
                    End If
                End While
                ' "A.x=B.y NULL" in a join marks the outer side; the LEFT JOIN already says so here.
                mSQLGerado = System.Text.RegularExpressions.Regex.Replace(sb.ToString(),
                    "([\w.]+\s*=\s*[\w.]+)\s+NULL(?=\s*(\)|AND\b))", "$1", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ' The replace above drops a NULL after a join condition only when ) or AND
                ' follows: "ON A.id = B.id NULL AND" became "ON A.id = B.id AND", while a NULL
                ' before anything else stays.
                Return True
            Catch ex As Exception
                mMsgErro = ex.Message
                If pMostraErro Then CR77Lib.oErr.CR_ExibeErros(1019, mMsgErro & vbNewLine & mSQLGerado, 16, "CR_Traduz", 0)
                Return False
            End Try
        End Function

        ' $[text]: quoted; quotes not yet doubled are doubled.
        Private Shared Function Texto(ByVal v As String) As String
            Dim sb As New System.Text.StringBuilder("'")
            Dim i As Integer = 0
            While i < v.Length
                If v(i) = "'"c Then
                    ' An already doubled pair is written once as a pair, so $[it''s] and $[it's]
                    ' both give 'it''s'.
                    If i + 1 < v.Length AndAlso v(i + 1) = "'"c Then i += 1
                    sb.Append("''")
                Else
                    sb.Append(v(i))
                End If
                i += 1
            End While
            Return sb.Append("'").ToString()
        End Function

        ' End of a #number: digits, sign, exponent, and the culture's decimal separator.
        Private Shared Function FimNumero(ByVal s As String, ByVal i As Integer) As Integer
            Dim dec As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If i < s.Length AndAlso (s(i) = "-"c OrElse s(i) = "+"c) Then i += 1
            While i < s.Length
                Dim c As Char = s(i)
                ' A dot is always taken; a comma only when the current culture's decimal separator
                ' is a comma and a digit follows, so in such a culture #1,5 reads 1,5 but #3,
                ' stops before the comma.
                If Char.IsDigit(c) OrElse c = "."c OrElse (c = ","c AndAlso dec = "," AndAlso i + 1 < s.Length AndAlso Char.IsDigit(s(i + 1))) Then
                    i += 1
                ElseIf (c = "E"c OrElse c = "e"c) AndAlso i + 1 < s.Length AndAlso (Char.IsDigit(s(i + 1)) OrElse s(i + 1) = "-"c OrElse s(i + 1) = "+"c) Then
                    i += 2
                Else
                    Exit While
                End If
            End While
            Return i
        End Function

        Private Shared Function Numero(ByVal v As String, ByVal pDouble As Boolean, ByVal pPos As Integer) As String
            If v = "" OrElse v = "-" OrElse v = "+" Then
                Throw New FormatException("Valor numérico ausente na posição " & (pPos + 1))
            End If
            If Not pDouble Then Return CLng(v).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Dim d As Double
            ' Current culture first, then invariant: under a comma-decimal culture "1.5" fails the
            ' first parse, since Float does not allow thousands separators, and reads 1.5 from the
            ' second; either way "R" writes it back with a dot.
            If Not Double.TryParse(v, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.CurrentCulture, d) Then
                If Not Double.TryParse(v, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, d) Then
                    Throw New FormatException("Valor numérico inválido '" & v & "' na posição " & (pPos + 1))
                End If
            End If
            Return d.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Parsing and output format come from CRL_fConverteData and CRL_fDataSQL; a date the first
        ''' rejects stops the whole translation.
        ''' </summary>
        Private Shared Function Data(ByVal v As String, ByVal pPos As Integer) As String
            Dim d As Date
            If Not CR77Lib.oLib.CRL_fConverteData(v, d) Then
                Throw New FormatException("Data inválida '" & v & "' na posição " & (pPos + 1))
            End If
            Return CR77Lib.oLib.CRL_fDataSQL(d)
        End Function

    End Class

End Namespace
