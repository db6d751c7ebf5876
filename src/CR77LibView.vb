' CR77LibView: the suite's window helpers — the main window (FMDI), centring screens, the background image,
' the simple progress call and the screen recorder.
Namespace CR77LibView

    Public Module modView

        ''' <summary>The program's main (MDI) window, set by CR_s76SetMDI; used late-bound (menus, Icon, Timer1 ...).</summary>
        Public FMDI As Object

        ''' <summary>Monitor the main window is on (0 first, 1 second).</summary>
        Public FMDINroTela As Short

        Public Sub CR_s76SetMDI(ByVal frm As Object)
            FMDI = frm
        End Sub

        ''' <summary>Centres a screen in the main window's client area, or on the main window's monitor.</summary>
        Public Sub CR_s76CenterForm(ByVal frm As Object)
            Dim f As Form = TryCast(frm, Form)
            If f Is Nothing Then Exit Sub
            Dim area As Rectangle
            If f.MdiParent IsNot Nothing Then
                area = New Rectangle(Point.Empty, f.MdiParent.ClientSize)
            Else
                Dim telas() As Screen = Screen.AllScreens
                area = telas(If(FMDINroTela < telas.Length, FMDINroTela, 0)).WorkingArea
            End If
            f.StartPosition = FormStartPosition.Manual
            f.Left = area.Left + Math.Max(0, (area.Width - f.Width) \ 2)
            f.Top = area.Top + Math.Max(0, (area.Height - f.Height) \ 2)
        End Sub

        ''' <summary>Progress of a long task: Modo 2 opens the window (Titulo, Processo), 1 updates it (Texto, Perc).
        ''' Returns 1 when the user asked to stop, else 0.</summary>
        Public Function CR_fSetProgresso(ByVal Titulo As String, ByVal Modo As Short, ByVal Processo As String, ByVal Texto As String, ByVal Perc As Short) As Short
            With CR77Lib.oProgresso
                If Modo = 2 Then
                    .CR_iTituloJanela = Titulo
                    .CR_iAtivaGlobal = False
                    .CR_iPermiteInterromper = False
                End If
                .CR_iTituloProcesso = Processo
                Return .CR_SetProgresso(Texto, Perc)
            End With
        End Function

        ''' <summary>Opens the screen recorder.</summary>
        Public Sub sAbreGravador()
            GravadorTela.Gravador.Abre()
        End Sub

        ''' <summary>The customer's background picture for the main window: Fundo_&lt;CustomID&gt; (or Fundo) .jpg/.png/.bmp
        ''' next to the program, stretched over the window's client area; none when there is no such file.</summary>
        Public Sub CR_s76SetaImgFundo(ByVal CustomID As String)
            Dim f As Form = TryCast(FMDI, Form)
            If f Is Nothing Then Exit Sub
            Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
            For Each sNome As String In {"Fundo_" & Trim(CustomID), "Fundo"}
                For Each sExt As String In {".jpg", ".png", ".bmp"}
                    Dim sArq As String = IO.Path.Combine(sDir, sNome & sExt)
                    If IO.File.Exists(sArq) Then
                        If f.BackgroundImage Is Nothing OrElse Not sArq.Equals(f.BackgroundImage.Tag) Then
                            Dim img As Image = Image.FromFile(sArq)
                            img.Tag = sArq
                            f.BackgroundImage = img
                        End If
                        f.BackgroundImageLayout = ImageLayout.Stretch
                        Exit Sub
                    End If
                Next
            Next
        End Sub

    End Module

End Namespace
