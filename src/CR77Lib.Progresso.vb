' CR77Lib's progress window (oProgresso) and date picker (oCalend).
Namespace Global.CR77Lib

    ''' <summary>
    ''' One shared instance of each, so every caller drives the same progress window and the same
    ''' calendar. The titles, flags and overall percentage set by one caller stay in place for the
    ''' next call, until CR_Termina resets the overall percentage.
    ''' </summary>
    Public Module modProgressoCalend
        Public oProgresso As New CRProgresso
        Public oCalend As New CRCalendario
    End Module

    ''' <summary>Progress window of a long task: the task's title, the current step's text and percentage and,
    ''' with CR_iAtivaGlobal, the overall percentage.</summary>
    Public Class CRProgresso
        ''' <summary>
        ''' These settings are read again on every CR_SetProgresso call. Changing one therefore
        ''' shows only at the next call, not at once.
        ''' </summary>
        Public Property CR_iTituloJanela As String = ""
        Public Property CR_iTituloProcesso As String = ""
        Public Property CR_iPermiteInterromper As Boolean
        Public Property CR_iAtivaGlobal As Boolean
        ''' <summary>
        ''' Clamped to 0..100 when shown and reset to 0 by CR_Termina. A caller driving the overall
        ''' bar must set it before each CR_SetProgresso.
        ''' </summary>
        Public Property CR_iPercGlobal As Short

        ''' <summary>
        ''' Nothing or disposed means no window is open, and CR_SetProgresso then builds a fresh one
        ''' through sAbre.
        ''' </summary>
        Friend fJanela As Form
        Private lbProcesso, lbTexto As Label
        Private pbItem, pbGlobal As ProgressBar
        Private cmdInterrompe As Button
        ''' <summary>
        ''' Set by the stop button's click and cleared only when sAbre builds a new window. Once
        ''' pressed, it is reported again on every later call to the same window.
        ''' </summary>
        Private fInterrompido As Boolean

        ''' <summary>
        ''' The window has a fixed border, no control box and TopMost, so the user cannot close it.
        ''' It stays until CR_Termina, and only the stop button offers a way out.
        ''' </summary>
        Private Sub sAbre()
            fJanela = New Form With {.FormBorderStyle = FormBorderStyle.FixedDialog, .ControlBox = False, .ShowInTaskbar = False,
                .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(400, 150), .TopMost = True}
            lbProcesso = New Label With {.Bounds = New Rectangle(10, 8, 380, 18)}
            lbTexto = New Label With {.Bounds = New Rectangle(10, 30, 380, 18)}
            pbItem = New ProgressBar With {.Bounds = New Rectangle(10, 52, 380, 18)}
            pbGlobal = New ProgressBar With {.Bounds = New Rectangle(10, 78, 380, 18)}
            cmdInterrompe = New Button With {.Text = "Interromper", .Bounds = New Rectangle(290, 110, 100, 26)}
            ' The click is only handled while Application.DoEvents runs inside CR_SetProgresso, so
            ' the flag changes between calls, never during the caller's work.
            AddHandler cmdInterrompe.Click, Sub() fInterrompido = True
            fJanela.Controls.AddRange(New Control() {lbProcesso, lbTexto, pbItem, pbGlobal, cmdInterrompe})
            fInterrompido = False
            ' Non-modal Show returns at once, so the long task keeps running on the same thread
            ' while the window stays up.
            fJanela.Show()
        End Sub

        ''' <summary>Shows the step's text and percentage (opening the window if needed). Returns 1 when the user
        ''' asked to stop (only with CR_iPermiteInterromper), else 0.</summary>
        Public Function CR_SetProgresso(ByVal Texto As String, ByVal Perc As Single) As Short
            If fJanela Is Nothing OrElse fJanela.IsDisposed Then sAbre()
            fJanela.Text = CR_iTituloJanela
            lbProcesso.Text = CR_iTituloProcesso
            lbTexto.Text = Texto
            ' ProgressBar.Value throws outside 0..100, so the percentage is clamped first: 130
            ' shows 100 and -5 shows 0. CInt rounds half to even, so 42.5 shows 42.
            pbItem.Value = CInt(Math.Max(0, Math.Min(100, Perc)))
            pbGlobal.Visible = CR_iAtivaGlobal
            pbGlobal.Value = CInt(Math.Max(0, Math.Min(100, CR_iPercGlobal)))
            cmdInterrompe.Visible = CR_iPermiteInterromper
            ' Pumps pending messages so the labels repaint and a click on the stop button is seen.
            ' Without this, the flag could not change while the caller's loop holds the thread.
            Application.DoEvents()
            ' 1 only when stopping is allowed and the button was pressed; a click while the button
            ' is hidden is ignored. Example: allowed and pressed gives 1, pressed but not allowed
            ' gives 0.
            Return CShort(If(CR_iPermiteInterromper AndAlso fInterrompido, 1, 0))
        End Function

        ''' <summary>Closes the window.</summary>
        Public Sub CR_Termina()
            If fJanela IsNot Nothing Then
                fJanela.Close()
                fJanela.Dispose()
                ' Clearing the reference makes the next CR_SetProgresso open a new window with the
                ' stop flag cleared.
                fJanela = Nothing
            End If
            CR_iPercGlobal = 0
        End Sub
    End Class

    ''' <summary>Date picker dialog.</summary>
    Public Class CRCalendario
        ''' <summary>Shows a calendar on the given date (today when it is not a date); returns the date chosen,
        ''' or "" when cancelled.</summary>
        Public Function CR_GetData(ByVal Data As String) As Object
            ' Using disposes the form and its controls on both returns, cancel and OK.
            Using f As New Form With {.Text = "Calendário", .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False,
                    .MaximizeBox = False, .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(250, 215)}
                Dim cal As New MonthCalendar With {.Location = New Point(10, 10), .MaxSelectionCount = 1}
                ' IsDate and CDate read the text by the current culture. A text that is not a date
                ' leaves the calendar on its default day.
                If IsDate(Data) Then cal.SetDate(CDate(Data))
                Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(80, 182, 75, 25)}
                Dim cmdCancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(165, 182, 75, 25)}
                f.Controls.AddRange(New Control() {cal, cmdOK, cmdCancela})
                f.AcceptButton = cmdOK : f.CancelButton = cmdCancela
                ' Selecting a date with the mouse closes the modal dialog as OK, so one click
                ' picks the date without pressing OK.
                AddHandler cal.DateSelected, Sub() f.DialogResult = DialogResult.OK
                ' The result is an Object: "" on cancel or closing, otherwise a Date. Callers must
                ' handle both types.
                If f.ShowDialog() <> DialogResult.OK Then Return ""
                ' .Date drops the time part, so the caller gets midnight of the chosen day.
                Return cal.SelectionStart.Date
            End Using
        End Function
    End Class

End Namespace
