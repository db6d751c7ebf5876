' Stands in for the VB6-migration support library: VB6 runtime functions (Load6, Unload6, MsgBox6,
' Format6 ...) and helpers, on plain .NET.

Namespace Global.VBLibrary

    ''' <summary>VB6 statements and functions the migrated code calls.</summary>
    Public Module VB6Methods

        ''' <summary>VB6 Load: runs the form's Load. The MDI main form is shown, and when the program's own
        ''' Sub Main loads it, the message loop runs until it closes (VB6 keeps running while it is loaded).</summary>
        Public Sub Load6(ByVal frm As Object)
            ' VB6 runtime statements and functions are built here as thin wrappers over .NET and
            ' the Visual Basic runtime. Forms load and unload through VB6Form, dates parse
            ' day-first before the current culture is tried, and twips convert to pixels at a
            ' fixed 15.
            Dim f As VB6Form = TryCast(frm, VB6Form)
            If f Is Nothing Then
                If TypeOf frm Is Form Then CType(frm, Form).CreateControl()
                Return
            End If
            f.Load6()
            If TypeOf f Is VB6MdiForm AndAlso Not f.IsDisposed AndAlso Not f.IsUnloaded Then
                f.Show(0)
                If Not Application.MessageLoop AndAlso System.Reflection.Assembly.GetEntryAssembly() Is f.GetType().Assembly Then
                    Application.Run(f)
                End If
            End If
        End Sub

        ''' <summary>VB6 Unload: QueryUnload and Unload events, then the form is closed and released.</summary>
        Public Sub Unload6(ByVal frm As Object)
            Dim f As VB6Form = TryCast(frm, VB6Form)
            If f IsNot Nothing Then
                f.Unload6()
            ElseIf TypeOf frm Is Form Then
                CType(frm, Form).Close()
            End If
        End Sub

        ' Where set, answers the message boxes instead of the user (an unattended run).
        Public MsgBoxHandler As Func(Of Object, MsgBoxStyle, Object, MsgBoxResult)

        Public Function MsgBox6(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
            If MsgBoxHandler IsNot Nothing Then Return MsgBoxHandler(Prompt, Buttons, Title)
            Return Interaction.MsgBox(Prompt, Buttons, Title)
        End Function

        Public Sub DoEvents6()
            Application.DoEvents()
        End Sub

        Private ReadOnly DateCulture As CultureInfo = CultureInfo.GetCultureInfo("pt-BR")

        ''' <summary>A date from a date or text (day/month/year first, as the program writes dates), else Nothing.</summary>
        Friend Function ToDate6(ByVal value As Object) As Date?
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is Date Then Return CDate(value)
            If TypeOf value Is String Then
                Dim s As String = CStr(value).Trim()
                If s = "" Then Return Nothing
                Dim d As Date
                If Date.TryParse(s, DateCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
                If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
                Return Nothing
            End If
            Return Nothing
        End Function

        Public Function IsDate6(ByVal value As Object) As Boolean
            Return ToDate6(value).HasValue
        End Function

        Public Function CDate6(ByVal value As Object) As Date
            Dim d As Date? = ToDate6(value)
            If d.HasValue Then Return d.Value
            Return CDate(value)
        End Function

        Public Function IsNumeric6(ByVal value As Object) As Boolean
            Return Information.IsNumeric(value)
        End Function

        Public Function Len6(ByVal value As Object) As Integer
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0
            ' a user-defined type (VB6 Len of a record): its size in bytes
            If value.GetType().IsValueType AndAlso Not value.GetType().IsPrimitive AndAlso Not value.GetType().Namespace = "System" Then Return Runtime.InteropServices.Marshal.SizeOf(value)
            Return CStr(value).Length
        End Function

        Public Function String6(ByVal Number As Integer, ByVal Character As Object) As String
            Dim s As String = CStr(Character)
            ' Character is read only as text: a character code such as 65 gives repeats of "6",
            ' whereas VB6's String turns a number into the character with that code.
            Return New String(s(0), Number)
        End Function

        Public Function Str6(ByVal Number As Object) As String
            Return Conversion.Str(Number)
        End Function

        ''' <summary>LoadPicture with no file: the empty picture.</summary>
        Public Function LoadPicture6(Optional ByVal FileName As Object = Nothing, Optional ByVal Size As Object = Nothing, Optional ByVal ColorDepth As Object = Nothing, Optional ByVal X As Object = Nothing, Optional ByVal Y As Object = Nothing) As Image
            ' Size, ColorDepth, X and Y are ignored; VB6's LoadPicture uses them to pick an image
            ' from an icon or cursor file.
            If FileName Is Nothing OrElse CStr(FileName) = "" Then Return Nothing
            Return Image.FromFile(CStr(FileName))
        End Function

        ''' <summary>VB6 Format: VB6 date patterns (m = month unless it follows h) and number patterns.</summary>
        Public Function Format6(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As Integer = 0, Optional ByVal WeekOfYear As Integer = 0) As String
            If Expression Is Nothing OrElse TypeOf Expression Is DBNull Then Return ""
            If Style Is Nothing OrElse Style = "" Then Return CStr(Expression)
            ' DayOfWeek and WeekOfYear are never read, so weeks are not counted from the given
            ' first day as in VB6's Format.
            Dim isDatePattern As Boolean = Style.IndexOfAny("dmyhns".ToCharArray()) >= 0 AndAlso Style.IndexOfAny("#0".ToCharArray()) < 0
            If TypeOf Expression Is String Then
                Dim s As String = CStr(Expression)
                If isDatePattern AndAlso ToDate6(s).HasValue Then
                    Expression = ToDate6(s).Value
                ElseIf Information.IsNumeric(s) Then
                    Expression = CDbl(s)
                Else
                    Return s
                End If
            End If
            If TypeOf Expression Is Date Then
                If Not isDatePattern Then Return Strings.Format(Expression, Style)
                Return CDate(Expression).ToString(DatePattern(Style))
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Private Function DatePattern(ByVal vb6 As String) As String
            Dim sb As New System.Text.StringBuilder()
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            While i < vb6.Length
                Dim c As Char = vb6(i)
                If c = "\"c AndAlso i + 1 < vb6.Length Then
                    sb.Append(c).Append(vb6(i + 1)) : i += 2 : Continue While
                End If
                ' Letters with no case here, such as VB6's w, ww and q, pass through unchanged, so
                ' .NET prints them literally instead of the weekday, week or quarter VB6 gives.
                Select Case Char.ToLower(c)
                    Case "m"c
                        Dim n As Integer = 1
                        While i + n < vb6.Length AndAlso Char.ToLower(vb6(i + n)) = "m"c : n += 1 : End While
                        sb.Append(New String(If(afterHour AndAlso n <= 2, "m"c, "M"c), n))
                        afterHour = False : i += n : Continue While
                    Case "h"c : sb.Append("H") : afterHour = True
                    Case "n"c : sb.Append("m")
                    Case "/"c : sb.Append("\/")
                    Case "d"c, "y"c, "s"c : sb.Append(Char.ToLower(c))
                    Case Else : sb.Append(c)
                End Select
                i += 1
            End While
            Return sb.ToString()
        End Function
    End Module

    Public Module VB6ArrayMethods
        Public Function UBound6(ByVal Array As System.Array, Optional ByVal Rank As Integer = 1) As Integer
            ' An unallocated array gives -1 here, where VB6's UBound raises error 9.
            If Array Is Nothing Then Return -1
            Return Array.GetUpperBound(Rank - 1)
        End Function

        ''' <summary>VB6 Erase on a dynamic array: releases it.</summary>
        Public Sub Erase6(Of T)(ByRef Array As T)
            Array = Nothing
        End Sub

        ''' <summary>VB6 Erase on a fixed array: every element back to its default.</summary>
        Public Sub ClearArray6(ByVal Array As System.Array)
            If Array IsNot Nothing Then System.Array.Clear(Array, 0, Array.Length)
        End Sub
    End Module

    Public Module VB6VariantMethods
        Public ReadOnly Property Null6() As Object
            Get
                Return DBNull.Value
            End Get
        End Property

        Public Function IsNull6(ByVal value As Object) As Boolean
            Return TypeOf value Is DBNull
        End Function

        Public Function DateAdd6(ByVal Interval As String, ByVal Number As Double, ByVal DateValue As Object) As Date
            Return DateAndTime.DateAdd(Interval, Number, VB6Methods.CDate6(DateValue))
        End Function

        Public Function DateDiff6(ByVal Interval As String, ByVal Date1 As Object, ByVal Date2 As Object, Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As Long
            Return DateAndTime.DateDiff(Interval, VB6Methods.CDate6(Date1), VB6Methods.CDate6(Date2), DayOfWeek, WeekOfYear)
        End Function
    End Module

    Public Module VB6SpecialMethods
        ''' <summary>Passes a copy of the value (VB6 ByVal in a call).</summary>
        Public Function ByVal6(Of T)(ByVal value As T) As T
            Return value
        End Function
    End Module

    ''' <summary>The VB6 global constants the code uses bare.</summary>
    Public Module VB6Constants
        Public Const vbDefault As VBRUN.MousePointerConstants = VBRUN.MousePointerConstants.vbDefault
        Public Const vbHourglass As VBRUN.MousePointerConstants = VBRUN.MousePointerConstants.vbHourglass
        Public Const vbUnchecked As VBRUN.CheckBoxConstants = VBRUN.CheckBoxConstants.vbUnchecked
        Public Const vbChecked As VBRUN.CheckBoxConstants = VBRUN.CheckBoxConstants.vbChecked
    End Module

    Public Module VB6Support
        ''' <summary>
        ''' Fixed at 15, the 96 DPI value; VB6's Screen.TwipsPerPixelX follows the display's DPI.
        ''' </summary>
        Public Const TwipsPerPixel As Single = 15.0!

        Public Function PixelsToTwips(ByVal px As Integer) As Single
            Return px * TwipsPerPixel
        End Function

        Public Function TwipsToPixels(ByVal tw As Single) As Integer
            Return CInt(Math.Round(tw / TwipsPerPixel))
        End Function

        ''' <summary>An OLE (BGR) colour as a Color, system colours (&amp;H80000000 + n) included.</summary>
        Public Function FromOleColor6(ByVal oleColor As Integer) As Color
            Return ColorTranslator.FromOle(oleColor)
        End Function

        ''' <summary>True once the control's form is built: VB6 raises no Click/Change while a form's designer runs.</summary>
        Friend Function Live(ByVal ctl As Control) As Boolean
            Dim f As VB6Form = TryCast(ctl.FindForm(), VB6Form)
            Return f IsNot Nothing AndAlso Not f.ObjectIsInitializing
        End Function

        Public Function CursorOf(ByVal mp As VBRUN.MousePointerConstants) As Cursor
            Select Case mp
                Case VBRUN.MousePointerConstants.vbHourglass : Return Cursors.WaitCursor
                Case VBRUN.MousePointerConstants.vbArrowHourglass : Return Cursors.AppStarting
                Case VBRUN.MousePointerConstants.vbIbeam : Return Cursors.IBeam
                Case VBRUN.MousePointerConstants.vbCrosshair : Return Cursors.Cross
                Case VBRUN.MousePointerConstants.vbNoDrop : Return Cursors.No
                ' Only these five pointers map to a cursor; VB6's other pointers, such as the
                ' sizing arrows, fall back to the default cursor here.
                Case Else : Return Cursors.Default
            End Select
        End Function
    End Module

End Namespace
