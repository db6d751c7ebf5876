' Stands in for the VB6-migration support library: the MSFlexGrid control, drawn with Windows Forms
' (cells set through Text/TextMatrix, widths in twips, VB6 Click/DblClick).

Namespace Global.VBLibrary

    ''' <summary>
    ''' Cells are kept as rows of FlexCell objects in the base class, alongside per-column lists for
    ''' width, column alignment and fixed-row alignment, which Resize6 grows and shrinks together.
    ''' The grid subclass paints these cells itself with Windows Forms and scrolls with its own
    ''' scrollbars from TopRow and LeftCol. Twip widths convert to pixels at 15 per pixel. Setters
    ''' invalidate to repaint, and UpdateScroll waits while inside BeginInit/EndInit or while Redraw
    ''' is off.
    ''' </summary>
    Friend Class FlexCell
        Public Text As String = ""
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Bold As Boolean
        Public Align As Integer = -1
        Public Picture As Image
    End Class

    ''' <summary>The grid's cells and the accessor-style members (get_/set_ColWidth ...) the migrated code calls.</summary>
    ''' <summary>A VB6 control drawn by the library, its geometry in twips.</summary>
    Public Class VB6Control
        Inherits Control
        Public Shadows Property Left() As Single
            Get
                Return VB6Support.PixelsToTwips(MyBase.Left)
            End Get
            Set(ByVal value As Single)
                MyBase.Left = VB6Support.TwipsToPixels(value)
            End Set
        End Property
        Public Shadows Property Top() As Single
            Get
                Return VB6Support.PixelsToTwips(MyBase.Top)
            End Get
            Set(ByVal value As Single)
                MyBase.Top = VB6Support.TwipsToPixels(value)
            End Set
        End Property
        Public Shadows Property Width() As Single
            Get
                Return VB6Support.PixelsToTwips(MyBase.Width)
            End Get
            Set(ByVal value As Single)
                MyBase.Width = VB6Support.TwipsToPixels(value)
            End Set
        End Property
        Public Shadows Property Height() As Single
            Get
                Return VB6Support.PixelsToTwips(MyBase.Height)
            End Get
            Set(ByVal value As Single)
                MyBase.Height = VB6Support.TwipsToPixels(value)
            End Set
        End Property
    End Class

    Public Class VB6MSFlexGridBase
        Inherits VB6Control
        Friend m_Cells As New List(Of List(Of FlexCell))
        Friend m_ColW As New List(Of Integer)
        Friend m_ColAlign As New List(Of Integer)
        Friend m_FixAlign As New List(Of Integer)

        Friend Sub Resize6(ByVal rows As Integer, ByVal cols As Integer)
            While m_Cells.Count > rows : m_Cells.RemoveAt(m_Cells.Count - 1) : End While
            While m_Cells.Count < rows : m_Cells.Add(New List(Of FlexCell)) : End While
            For Each r As List(Of FlexCell) In m_Cells
                While r.Count > cols : r.RemoveAt(r.Count - 1) : End While
                While r.Count < cols : r.Add(New FlexCell) : End While
            Next
            While m_ColW.Count > cols : m_ColW.RemoveAt(m_ColW.Count - 1) : m_ColAlign.RemoveAt(m_ColAlign.Count - 1) : m_FixAlign.RemoveAt(m_FixAlign.Count - 1) : End While
            While m_ColW.Count < cols : m_ColW.Add(-1) : m_ColAlign.Add(9) : m_FixAlign.Add(-1) : End While
            Me.Invalidate()
        End Sub

        ''' <summary>Column width in twips (-1: the default width).</summary>
        Public Function get_ColWidth(ByVal Index As Integer) As Integer
            If m_ColW(Index) < 0 Then Return CInt(VB6Support.PixelsToTwips(64))
            Return m_ColW(Index)
        End Function
        Public Sub set_ColWidth(ByVal Index As Integer, ByVal value As Integer)
            If Index = -1 Then
                For i As Integer = 0 To m_ColW.Count - 1 : m_ColW(i) = value : Next
            Else
                m_ColW(Index) = value
            End If
            Me.Invalidate()
        End Sub
        Public Sub set_TextMatrix(ByVal Row As Integer, ByVal Col As Integer, ByVal value As String)
            m_Cells(Row)(Col).Text = If(value, "")
            Me.Invalidate()
        End Sub
        Public Sub set_ColAlignment(ByVal Index As Integer, ByVal value As Integer)
            m_ColAlign(Index) = value
            Me.Invalidate()
        End Sub
        Public Sub set_FixedAlignment(ByVal Index As Integer, ByVal value As Integer)
            m_FixAlign(Index) = value
            Me.Invalidate()
        End Sub
    End Class

    Public Class VB6MSFlexGrid
        Inherits VB6MSFlexGridBase
        Implements ISupportInitialize

        Public Event DblClick()

        Private m_Row, m_Col, m_RowSel, m_ColSel As Integer
        Private m_FixedRows As Integer = 1, m_FixedCols As Integer = 1
        Private m_TopRow As Integer = 1, m_LeftCol As Integer = 1
        Private m_Redraw As Boolean = True
        Private m_Init As Integer
        Private ReadOnly m_VScroll As New VScrollBar()
        Private ReadOnly m_HScroll As New HScrollBar()
        Private m_ResizeCol As Integer = -1, m_ResizeX As Integer

        Public Sub New()
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Me.BackColor = SystemColors.Window
            m_VScroll.Dock = DockStyle.Right : m_VScroll.Visible = False
            m_HScroll.Dock = DockStyle.Bottom : m_HScroll.Visible = False
            AddHandler m_VScroll.ValueChanged, Sub() TopRowSet(m_FixedRows + m_VScroll.Value)
            AddHandler m_HScroll.ValueChanged, Sub()
                                                   m_LeftCol = m_FixedCols + m_HScroll.Value
                                                   Me.Invalidate()
                                               End Sub
            Me.Controls.Add(m_VScroll) : Me.Controls.Add(m_HScroll)
            Resize6(2, 2)
            m_Row = 1 : m_Col = 1 : m_RowSel = 1 : m_ColSel = 1
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_Init += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_Init -= 1
            UpdateScroll()
        End Sub

        ' ---- shape ----
        Public Property Rows() As Integer
            Get
                Return m_Cells.Count
            End Get
            Set(ByVal value As Integer)
                Resize6(value, Cols)
                If m_Row >= value Then m_Row = Math.Max(m_FixedRows, value - 1) : m_RowSel = m_Row
                If m_TopRow >= value Then m_TopRow = m_FixedRows
                UpdateScroll()
            End Set
        End Property
        Public Property Cols() As Integer
            Get
                Return m_ColW.Count
            End Get
            Set(ByVal value As Integer)
                Resize6(Rows, value)
                If m_Col >= value Then m_Col = Math.Max(m_FixedCols, value - 1) : m_ColSel = m_Col
                UpdateScroll()
            End Set
        End Property
        Public Property FixedRows() As Integer
            Get
                Return m_FixedRows
            End Get
            Set(ByVal value As Integer)
                m_FixedRows = value
                If m_TopRow < value Then m_TopRow = value
                If m_Row < value AndAlso Rows > value Then m_Row = value : m_RowSel = value
                UpdateScroll()
            End Set
        End Property
        Public Property FixedCols() As Integer
            Get
                Return m_FixedCols
            End Get
            Set(ByVal value As Integer)
                m_FixedCols = value
                m_LeftCol = Math.Max(m_LeftCol, value)
                If m_Col < value AndAlso Cols > value Then m_Col = value : m_ColSel = value
                UpdateScroll()
            End Set
        End Property

        ' ---- current cell ----
        Public Property Row() As Integer
            Get
                Return m_Row
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= Rows Then Throw New ArgumentOutOfRangeException("Row")
                m_Row = value : m_RowSel = value
                Me.Invalidate()
            End Set
        End Property
        Public Property Col() As Integer
            Get
                Return m_Col
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= Cols Then Throw New ArgumentOutOfRangeException("Col")
                m_Col = value : m_ColSel = value
                Me.Invalidate()
            End Set
        End Property
        Public Property RowSel() As Integer
            Get
                Return m_RowSel
            End Get
            Set(ByVal value As Integer)
                m_RowSel = value : Me.Invalidate()
            End Set
        End Property
        Public Property ColSel() As Integer
            Get
                Return m_ColSel
            End Get
            Set(ByVal value As Integer)
                m_ColSel = value : Me.Invalidate()
            End Set
        End Property
        ''' <summary>The text of the current cell (Row, Col).</summary>
        Public Overrides Property Text() As String
            Get
                Return m_Cells(m_Row)(m_Col).Text
            End Get
            Set(ByVal value As String)
                m_Cells(m_Row)(m_Col).Text = If(value, "")
                Me.Invalidate()
            End Set
        End Property
        Public Property TextMatrix(ByVal Row As Integer, ByVal Col As Integer) As String
            Get
                Return m_Cells(Row)(Col).Text
            End Get
            Set(ByVal value As String)
                set_TextMatrix(Row, Col, value)
            End Set
        End Property
        Public Property CellAlignment() As Short
            Get
                Return CShort(m_Cells(m_Row)(m_Col).Align)
            End Get
            Set(ByVal value As Short)
                m_Cells(m_Row)(m_Col).Align = value : Me.Invalidate()
            End Set
        End Property
        Public Property CellBackColor() As Color
            Get
                Return m_Cells(m_Row)(m_Col).BackColor
            End Get
            Set(ByVal value As Color)
                m_Cells(m_Row)(m_Col).BackColor = value : Me.Invalidate()
            End Set
        End Property
        Public Property CellForeColor() As Color
            Get
                Return m_Cells(m_Row)(m_Col).ForeColor
            End Get
            Set(ByVal value As Color)
                m_Cells(m_Row)(m_Col).ForeColor = value : Me.Invalidate()
            End Set
        End Property
        Public Property CellFontBold() As Boolean
            Get
                Return m_Cells(m_Row)(m_Col).Bold
            End Get
            Set(ByVal value As Boolean)
                m_Cells(m_Row)(m_Col).Bold = value : Me.Invalidate()
            End Set
        End Property
        Public Property CellPicture() As Image
            Get
                Return m_Cells(m_Row)(m_Col).Picture
            End Get
            Set(ByVal value As Image)
                m_Cells(m_Row)(m_Col).Picture = value : Me.Invalidate()
            End Set
        End Property
        Public Property ColWidth(ByVal Index As Integer) As Integer
            Get
                Return get_ColWidth(Index)
            End Get
            Set(ByVal value As Integer)
                set_ColWidth(Index, value)
            End Set
        End Property
        Public Property ColAlignment(ByVal Index As Integer) As Short
            Get
                Return CShort(m_ColAlign(Index))
            End Get
            Set(ByVal value As Short)
                set_ColAlignment(Index, value)
            End Set
        End Property
        Public Property FixedAlignment(ByVal Index As Integer) As Short
            Get
                Return CShort(If(m_FixAlign(Index) < 0, m_ColAlign(Index), m_FixAlign(Index)))
            End Get
            Set(ByVal value As Short)
                set_FixedAlignment(Index, value)
            End Set
        End Property
        Public Property TopRow() As Integer
            Get
                Return m_TopRow
            End Get
            Set(ByVal value As Integer)
                TopRowSet(value)
                UpdateScroll()
            End Set
        End Property
        Private Sub TopRowSet(ByVal value As Integer)
            m_TopRow = Math.Max(m_FixedRows, Math.Min(value, Rows - 1))
            Me.Invalidate()
        End Sub

        ''' <summary>Clears the text and cell formats of every cell.</summary>
        Public Sub Clear()
            For Each r As List(Of FlexCell) In m_Cells
                For i As Integer = 0 To r.Count - 1 : r(i) = New FlexCell : Next
            Next
            Me.Invalidate()
        End Sub

        ''' <summary>"&lt;Head|^Head|&gt;Head": header texts with their alignment (&lt; left, ^ center, &gt; right).</summary>
        Public Property FormatString() As String
            Get
                Return m_Format
            End Get
            Set(ByVal value As String)
                m_Format = value
                If String.IsNullOrEmpty(value) Then Return
                ' Only '|' is split; VB6 reads text after a ';' as row-header texts for the fixed
                ' column, while here it stays inside the last header cell.
                Dim parts() As String = value.Split("|"c)
                If parts.Length > Cols Then Cols = parts.Length
                For i As Integer = 0 To parts.Length - 1
                    Dim p As String = parts(i), a As Integer = -1
                    If p.StartsWith("<") Then a = 1 Else If p.StartsWith("^") Then a = 4 Else If p.StartsWith(">") Then a = 7
                    If a >= 0 Then p = p.Substring(1) : m_ColAlign(i) = a
                    If Rows > 0 AndAlso m_FixedRows > 0 Then m_Cells(0)(i).Text = p
                    Using g As Graphics = Me.CreateGraphics()
                        m_ColW(i) = CInt(VB6Support.PixelsToTwips(CInt(g.MeasureString(p, Me.Font).Width) + 8))
                    End Using
                Next
                Me.Invalidate()
            End Set
        End Property
        Private m_Format As String

        Public Property Redraw() As Boolean
            Get
                Return m_Redraw
            End Get
            Set(ByVal value As Boolean)
                If m_Init > 0 Then Return
                m_Redraw = value
                If value Then UpdateScroll() : Me.Invalidate()
            End Set
        End Property

        ' ---- look ----
        Public Property AllowBigSelection() As Boolean
        Public Property AllowUserResizing() As MSFlexGridLib.AllowUserResizeSettings
        ''' <summary>
        ''' Appearance and AllowBigSelection are stored only: no 3D border is drawn for flex3D, and
        ''' clicking a fixed row or column does not select the whole row or column as it does in
        ''' VB6's grid.
        ''' </summary>
        Public Property Appearance() As MSFlexGridLib.AppearanceSettings
        Public Property BorderStyle() As MSFlexGridLib.BorderStyleSettings
            Get
                Return m_Border
            End Get
            Set(ByVal value As MSFlexGridLib.BorderStyleSettings)
                m_Border = value : Me.Invalidate()
            End Set
        End Property
        Private m_Border As MSFlexGridLib.BorderStyleSettings = MSFlexGridLib.BorderStyleSettings.flexBorderSingle
        Public Property BackColorBkg() As Color
        Public Property BackColorFixed() As Color
        Public Property BackColorSel() As Color
        Public Property ForeColorFixed() As Color
        Public Property ForeColorSel() As Color
        Public Property GridColor() As Color
        Public Property GridColorFixed() As Color
        ''' <summary>
        ''' GridLines and GridLinesFixed only switch lines off at flexGridNone; inset, raised and
        ''' flat all draw the same single flat line, whereas VB6's grid draws inset and raised lines
        ''' in 3D.
        ''' </summary>
        Public Property GridLines() As MSFlexGridLib.GridLineSettings = MSFlexGridLib.GridLineSettings.flexGridFlat
        Public Property GridLinesFixed() As MSFlexGridLib.GridLineSettings = MSFlexGridLib.GridLineSettings.flexGridInset
        ''' <summary>
        ''' GridLineWidth is stored only; painting always uses a one-pixel pen, unlike VB6, where it
        ''' sets the line thickness.
        ''' </summary>
        Public Property GridLineWidth() As Integer = 1
        Public Property HighLight() As MSFlexGridLib.HighLightSettings = MSFlexGridLib.HighLightSettings.flexHighlightAlways
        Public Property FocusRect() As MSFlexGridLib.FocusRectSettings = MSFlexGridLib.FocusRectSettings.flexFocusLight
        Public Property SelectionMode() As MSFlexGridLib.SelectionModeSettings
        Public Property WordWrap() As Boolean
        Public Property ScrollBars() As MSFlexGridLib.ScrollBarsSettings
            Get
                Return m_ScrollBars
            End Get
            Set(ByVal value As MSFlexGridLib.ScrollBarsSettings)
                m_ScrollBars = value : UpdateScroll()
            End Set
        End Property
        Private m_ScrollBars As MSFlexGridLib.ScrollBarsSettings = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth

        ''' <summary>
        ''' Every row gets this one height from the font; there is no per-row RowHeight as in VB6's
        ''' grid.
        ''' </summary>
        Private ReadOnly Property RowH() As Integer
            Get
                Return Math.Max(16, Me.Font.Height + 3)
            End Get
        End Property
        Private Function ColW(ByVal c As Integer) As Integer
            Return VB6Support.TwipsToPixels(get_ColWidth(c))
        End Function

        Private Sub UpdateScroll()
            If m_Init > 0 OrElse Not m_Redraw Then Return
            Dim visRows As Integer = Math.Max(1, (Me.ClientSize.Height \ RowH) - m_FixedRows)
            Dim scrollRows As Integer = Rows - m_FixedRows
            Dim needV As Boolean = (m_ScrollBars And MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical) <> 0 AndAlso scrollRows > visRows
            m_VScroll.Visible = needV
            If needV Then
                m_VScroll.Minimum = 0 : m_VScroll.LargeChange = visRows : m_VScroll.Maximum = scrollRows - 1
                m_VScroll.Value = Math.Min(Math.Max(0, m_TopRow - m_FixedRows), Math.Max(0, scrollRows - visRows))
            ElseIf m_TopRow <> m_FixedRows Then
                m_TopRow = m_FixedRows
            End If
            Dim total As Integer = 0
            For c As Integer = 0 To Cols - 1 : total += ColW(c) : Next
            Dim needH As Boolean = (m_ScrollBars And MSFlexGridLib.ScrollBarsSettings.flexScrollBarHorizontal) <> 0 AndAlso total > Me.ClientSize.Width AndAlso Cols > m_FixedCols
            m_HScroll.Visible = needH
            If needH Then
                m_HScroll.Minimum = 0 : m_HScroll.LargeChange = 1 : m_HScroll.Maximum = Cols - m_FixedCols - 1
            Else
                m_LeftCol = m_FixedCols
            End If
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScroll()
        End Sub

        ' visible rows/cols in drawing order with their pixel positions
        Private Function VisibleRows() As List(Of KeyValuePair(Of Integer, Integer))
            Dim l As New List(Of KeyValuePair(Of Integer, Integer)), y As Integer = 0
            Dim r As Integer = 0
            While r < Rows AndAlso y < Me.ClientSize.Height
                If r = m_FixedRows AndAlso m_TopRow > r Then r = m_TopRow
                If r >= Rows Then Exit While
                l.Add(New KeyValuePair(Of Integer, Integer)(r, y))
                y += RowH : r += 1
            End While
            Return l
        End Function
        Private Function VisibleCols() As List(Of KeyValuePair(Of Integer, Integer))
            Dim l As New List(Of KeyValuePair(Of Integer, Integer)), x As Integer = 0
            Dim c As Integer = 0
            While c < Cols AndAlso x < Me.ClientSize.Width
                If c = m_FixedCols AndAlso m_LeftCol > c Then c = m_LeftCol
                If c >= Cols Then Exit While
                l.Add(New KeyValuePair(Of Integer, Integer)(c, x))
                x += ColW(c) : c += 1
            End While
            Return l
        End Function

        Private Function IsSelected(ByVal r As Integer, ByVal c As Integer) As Boolean
            If r < m_FixedRows OrElse c < m_FixedCols Then Return False
            Dim r1 As Integer = Math.Min(m_Row, m_RowSel), r2 As Integer = Math.Max(m_Row, m_RowSel)
            Dim c1 As Integer = Math.Min(m_Col, m_ColSel), c2 As Integer = Math.Max(m_Col, m_ColSel)
            If SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow Then c1 = m_FixedCols : c2 = Cols - 1
            If SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByColumn Then r1 = m_FixedRows : r2 = Rows - 1
            Return r >= r1 AndAlso r <= r2 AndAlso c >= c1 AndAlso c <= c2
        End Function

        Private Shared Function Pick(ByVal c As Color, ByVal d As Color) As Color
            Return If(c.IsEmpty, d, c)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not m_Redraw Then Return
            Dim g As Graphics = e.Graphics
            g.Clear(Pick(BackColorBkg, SystemColors.AppWorkspace))
            Dim showSel As Boolean = HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways OrElse (HighLight = MSFlexGridLib.HighLightSettings.flexHighlightWithFocus AndAlso Me.Focused)
            Dim vcols As List(Of KeyValuePair(Of Integer, Integer)) = VisibleCols()
            For Each rv As KeyValuePair(Of Integer, Integer) In VisibleRows()
                For Each cv As KeyValuePair(Of Integer, Integer) In vcols
                    Dim r As Integer = rv.Key, c As Integer = cv.Key
                    If ColW(c) <= 0 Then Continue For
                    Dim rect As New Rectangle(cv.Value, rv.Value, ColW(c), RowH)
                    Dim cell As FlexCell = m_Cells(r)(c)
                    Dim fixedCell As Boolean = r < m_FixedRows OrElse c < m_FixedCols
                    Dim back As Color, fore As Color
                    If fixedCell Then
                        back = Pick(BackColorFixed, SystemColors.Control) : fore = Pick(ForeColorFixed, SystemColors.ControlText)
                    ElseIf showSel AndAlso IsSelected(r, c) Then
                        back = Pick(BackColorSel, SystemColors.Highlight) : fore = Pick(ForeColorSel, SystemColors.HighlightText)
                    Else
                        back = Pick(cell.BackColor, Me.BackColor) : fore = Pick(cell.ForeColor, Me.ForeColor)
                    End If
                    Using b As New SolidBrush(back) : g.FillRectangle(b, rect) : End Using
                    Dim lines As MSFlexGridLib.GridLineSettings = If(fixedCell, GridLinesFixed, GridLines)
                    If lines <> MSFlexGridLib.GridLineSettings.flexGridNone Then
                        Using p As New Pen(Pick(If(fixedCell, GridColorFixed, GridColor), If(fixedCell, SystemColors.ControlDark, Color.Silver)))
                            g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                            g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                        End Using
                    End If
                    Dim textRect As Rectangle = Rectangle.Inflate(rect, -2, 0)
                    If cell.Picture IsNot Nothing Then
                        ' Pictures always sit at the cell's left edge, sized to the row height,
                        ' and push the text right; VB6's CellPictureAlignment, which places them,
                        ' has no counterpart here.
                        g.DrawImage(cell.Picture, rect.Left + 1, rect.Top + (rect.Height - Math.Min(rect.Height, cell.Picture.Height)) \ 2, Math.Min(cell.Picture.Width, rect.Height), Math.Min(cell.Picture.Height, rect.Height))
                        textRect.X += rect.Height : textRect.Width -= rect.Height
                    End If
                    If cell.Text <> "" Then
                        Dim align As Integer = If(cell.Align >= 0, cell.Align, If(fixedCell AndAlso r < m_FixedRows AndAlso m_FixAlign(c) >= 0, m_FixAlign(c), m_ColAlign(c)))
                        Dim flags As TextFormatFlags = TextFormatFlags.NoPrefix Or If(WordWrap, TextFormatFlags.WordBreak, TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
                        If align = 9 Then align = If(IsNumeric(cell.Text), 7, 1)
                        Select Case align \ 3
                            Case 0 : flags = flags Or TextFormatFlags.Left
                            Case 1 : flags = flags Or TextFormatFlags.HorizontalCenter
                            Case Else : flags = flags Or TextFormatFlags.Right
                        End Select
                        Select Case align Mod 3
                            Case 0 : flags = flags Or TextFormatFlags.Top
                            Case 1 : flags = flags Or TextFormatFlags.VerticalCenter
                            Case Else : flags = flags Or TextFormatFlags.Bottom
                        End Select
                        If cell.Bold Then
                            Using f As New Font(Me.Font, FontStyle.Bold) : TextRenderer.DrawText(g, cell.Text, f, textRect, fore, flags) : End Using
                        Else
                            TextRenderer.DrawText(g, cell.Text, Me.Font, textRect, fore, flags)
                        End If
                    End If
                    If FocusRect <> MSFlexGridLib.FocusRectSettings.flexFocusNone AndAlso Me.Focused AndAlso r = m_Row AndAlso c = m_Col Then ControlPaint.DrawFocusRectangle(g, rect)
                Next
            Next
            If m_Border = MSFlexGridLib.BorderStyleSettings.flexBorderSingle Then ControlPaint.DrawBorder(g, Me.ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>The cell under a point, or (-1, -1).</summary>
        Private Function HitTest6(ByVal p As Point) As Point
            Dim hr As Integer = -1, hc As Integer = -1
            For Each rv As KeyValuePair(Of Integer, Integer) In VisibleRows()
                If p.Y >= rv.Value AndAlso p.Y < rv.Value + RowH Then hr = rv.Key
            Next
            For Each cv As KeyValuePair(Of Integer, Integer) In VisibleCols()
                If p.X >= cv.Value AndAlso p.X < cv.Value + ColW(cv.Key) Then hc = cv.Key
            Next
            Return New Point(hc, hr)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Me.Focus()
            ' Any setting but flexResizeNone lets only column borders in the fixed rows be
            ' dragged; in VB6, flexResizeRows and flexResizeBoth also let row heights be dragged.
            If AllowUserResizing <> MSFlexGridLib.AllowUserResizeSettings.flexResizeNone AndAlso e.Y < RowH * Math.Max(1, m_FixedRows) Then
                For Each cv As KeyValuePair(Of Integer, Integer) In VisibleCols()
                    If Math.Abs(e.X - (cv.Value + ColW(cv.Key))) <= 2 Then m_ResizeCol = cv.Key : m_ResizeX = e.X : Exit For
                Next
            End If
            If m_ResizeCol < 0 AndAlso e.Button = MouseButtons.Left Then
                Dim hit As Point = HitTest6(e.Location)
                ' A left click moves the current cell only to a scrollable row; VB6's grid also
                ' extends RowSel/ColSel while dragging and moves the cell with the arrow keys, and
                ' this control does neither.
                If hit.Y >= m_FixedRows AndAlso hit.X >= 0 Then
                    m_Row = hit.Y : m_RowSel = hit.Y
                    If hit.X >= m_FixedCols Then m_Col = hit.X : m_ColSel = hit.X
                    Me.Invalidate()
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            If m_ResizeCol >= 0 Then
                Dim w As Integer = Math.Max(4, ColW(m_ResizeCol) + e.X - m_ResizeX)
                m_ResizeX = e.X
                set_ColWidth(m_ResizeCol, CInt(VB6Support.PixelsToTwips(w)))
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            m_ResizeCol = -1
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If m_VScroll.Visible Then
                TopRow = m_TopRow - Math.Sign(e.Delta) * 3
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Me.Invalidate()
        End Sub
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Me.Invalidate()
        End Sub
    End Class

End Namespace
