' Stands in for the VB6-migration support library: the VB6 intrinsic controls on Windows Forms
' (VB6 member names and event signatures; Left/Top/Width/Height in twips as VB6 code computes them).

Namespace Global.VBLibrary

    ''' <summary>An item of a VB6 list or combo: its text and its ItemData.</summary>
    Friend Class VB6ListItem
        Public Text As String
        Public Data As Integer
        Public Sub New(ByVal text As String, ByVal data As Integer)
            Me.Text = text : Me.Data = data
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>VB6 list behaviour shared by the combo and list boxes.</summary>
    Friend Module VB6Lists
        Public Function AddItem(ByVal items As IList, ByVal item As Object, ByVal index As Object) As Integer
            Dim e As New VB6ListItem(CStr(item), 0)
            If index Is Nothing OrElse TypeOf index Is System.Reflection.Missing OrElse CInt(index) < 0 Then Return items.Add(e)
            items.Insert(CInt(index), e)
            Return CInt(index)
        End Function
        Public Function GetData(ByVal items As IList, ByVal index As Integer) As Integer
            Dim e As VB6ListItem = TryCast(items(index), VB6ListItem)
            Return If(e Is Nothing, 0, e.Data)
        End Function
        Public Sub SetData(ByVal items As IList, ByVal index As Integer, ByVal value As Integer)
            Dim e As VB6ListItem = TryCast(items(index), VB6ListItem)
            If e Is Nothing Then
                items(index) = New VB6ListItem(CStr(items(index).ToString()), value)
            Else
                e.Data = value
            End If
        End Sub
        Public Function GetText(ByVal items As IList, ByVal index As Integer) As String
            If index < 0 OrElse index >= items.Count Then Return ""
            Return items(index).ToString()
        End Function
        Public Sub SetText(ByVal items As IList, ByVal index As Integer, ByVal value As String)
            If index = items.Count Then
                items.Add(New VB6ListItem(value, 0))
            Else
                items(index) = New VB6ListItem(value, GetData(items, index))
            End If
        End Sub
    End Module

    Public Class VB6Label
        Inherits Label
        Private m_BackStyle As VB6BackStyleConstants = VB6BackStyleConstants.Opaque
        Private m_Border As VB6BorderStyleConstants
        Private m_Appearance As VB6AppearanceConstants = VB6AppearanceConstants.ThreeD
        Private m_Opaque As Color = SystemColors.Control

        Public Property Caption() As String
            Get
                Return Me.Text
            End Get
            Set(ByVal value As String)
                Me.Text = value
            End Set
        End Property

        ''' <summary>Transparent shows the container's background through the label.</summary>
        Public Property BackStyle() As VB6BackStyleConstants
            Get
                Return m_BackStyle
            End Get
            Set(ByVal value As VB6BackStyleConstants)
                m_BackStyle = value
                If value = VB6BackStyleConstants.Transparent Then
                    If MyBase.BackColor <> Color.Transparent Then m_Opaque = MyBase.BackColor
                    MyBase.BackColor = Color.Transparent
                Else
                    MyBase.BackColor = m_Opaque
                End If
            End Set
        End Property
        Public Overrides Property BackColor() As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal value As Color)
                m_Opaque = value
                If m_BackStyle <> VB6BackStyleConstants.Transparent Then MyBase.BackColor = value
            End Set
        End Property
        Public Shadows Property BorderStyle() As VB6BorderStyleConstants
            Get
                Return m_Border
            End Get
            Set(ByVal value As VB6BorderStyleConstants)
                m_Border = value
                ApplyBorder()
            End Set
        End Property
        Public Property Appearance() As VB6AppearanceConstants
            Get
                Return m_Appearance
            End Get
            Set(ByVal value As VB6AppearanceConstants)
                m_Appearance = value
                ApplyBorder()
            End Set
        End Property
        Private Sub ApplyBorder()
            If m_Border = VB6BorderStyleConstants.None Then
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
            ElseIf m_Appearance = VB6AppearanceConstants.Flat AndAlso m_Border = VB6BorderStyleConstants.FixedSingle Then
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Else
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            End If
        End Sub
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

    Public Class VB6TextBox
        Inherits TextBox
        Public Event Change()
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)
        Public Shadows Event KeyUp(ByRef KeyCode As Short, ByRef Shift As Short)

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If VB6Support.Live(Me) Then RaiseEvent Change()
        End Sub
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            Dim k As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(k)
            If k = 0 Then
                e.Handled = True
            ElseIf k <> AscW(e.KeyChar) Then
                e.KeyChar = ChrW(k)
            End If
            MyBase.OnKeyPress(e)
        End Sub
        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            Dim code As Short = CShort(e.KeyCode)
            Dim shift As Short = CShort(If(e.Shift, 1, 0) Or If(e.Control, 2, 0) Or If(e.Alt, 4, 0))
            RaiseEvent KeyUp(code, shift)
            If code = 0 Then e.Handled = True
            MyBase.OnKeyUp(e)
        End Sub
        Public Shadows Property ScrollBars() As VBRUN.ScrollBarConstants
            Get
                Return CType(CInt(MyBase.ScrollBars), VBRUN.ScrollBarConstants)
            End Get
            Set(ByVal value As VBRUN.ScrollBarConstants)
                MyBase.ScrollBars = CType(CInt(value), System.Windows.Forms.ScrollBars)
            End Set
        End Property
        Public Property SelStart() As Integer
            Get
                Return Me.SelectionStart
            End Get
            Set(ByVal value As Integer)
                Me.SelectionStart = value
            End Set
        End Property
        Public Property SelLength() As Integer
            Get
                Return Me.SelectionLength
            End Get
            Set(ByVal value As Integer)
                Me.SelectionLength = value
            End Set
        End Property
        Public Sub SetFocus()
            Me.Focus()
        End Sub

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

    Public Class VB6CommandButton
        Inherits Button
        Private m_Picture As Image
        Private m_Disabled As Image
        ''' <summary>
        ''' HelpContextID is only stored here and nothing reads it. In VB6, a HelpContextID together
        ''' with App.HelpFile opens that help topic when the user presses F1 on the control.
        ''' </summary>
        Public Property HelpContextID() As Integer
        Public Property Picture() As Image
            Get
                Return m_Picture
            End Get
            Set(ByVal value As Image)
                m_Picture = value
                ShowPicture()
            End Set
        End Property
        ''' <summary>Shown instead of Picture while the button is disabled.</summary>
        Public Property DisabledPicture() As Image
            Get
                Return m_Disabled
            End Get
            Set(ByVal value As Image)
                m_Disabled = value
                ShowPicture()
            End Set
        End Property
        Private Sub ShowPicture()
            Me.Image = If(Not Me.Enabled AndAlso m_Disabled IsNot Nothing, m_Disabled, m_Picture)
        End Sub
        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ShowPicture()
        End Sub
        Public Sub SetFocus()
            Me.Focus()
        End Sub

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

    Public Class VB6OptionButton
        Inherits RadioButton
        ''' <summary>VB6 Click: raised whenever the option becomes selected (by the user or by code).</summary>
        Public Shadows Event Click()
        Public Property Value() As Boolean
            Get
                Return Me.Checked
            End Get
            Set(ByVal value As Boolean)
                Me.Checked = value
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If Me.Checked AndAlso VB6Support.Live(Me) Then RaiseEvent Click()
        End Sub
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

    Public Class VB6CheckBox
        Inherits CheckBox
        ''' <summary>VB6 Click: raised whenever the value changes (by the user or by code).</summary>
        Public Shadows Event Click()
        ''' <summary>0 unchecked, 1 checked, 2 grayed.</summary>
        Public Property Value() As Integer
            Get
                Return CInt(Me.CheckState)
            End Get
            Set(ByVal value As Integer)
                Me.CheckState = CType(value, CheckState)
            End Set
        End Property
        Protected Overrides Sub OnCheckStateChanged(ByVal e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            If VB6Support.Live(Me) Then RaiseEvent Click()
        End Sub
    End Class

    Public Class VB6Frame
        Inherits GroupBox
        Public Shadows Event DragDrop(ByRef Source As Control, ByRef X As Single, ByRef Y As Single)
        Public Property Caption() As String
            Get
                Return Me.Text
            End Get
            Set(ByVal value As String)
                Me.Text = value
            End Set
        End Property

        Protected Overrides Sub OnDragDrop(ByVal e As DragEventArgs)
            MyBase.OnDragDrop(e)
            Dim src As Control = Nothing
            For Each f As String In e.Data.GetFormats()
                src = TryCast(e.Data.GetData(f), Control)
                If src IsNot Nothing Then Exit For
            Next
            Dim p As Point = Me.PointToClient(New Point(e.X, e.Y))
            RaiseEvent DragDrop(src, VB6Support.PixelsToTwips(p.X), VB6Support.PixelsToTwips(p.Y))
        End Sub
        ''' <summary>VB6 ZOrder: 0 brings to the front, 1 sends to the back.</summary>
        Public Sub ZOrder(Optional ByVal Position As Integer = 0)
            If Position = 0 Then Me.BringToFront() Else Me.SendToBack()
        End Sub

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

    Public Class VB6PictureBox
        Inherits Panel
        Implements ISupportInitialize
        Private m_Border As VB6BorderStyleConstants
        Private m_Appearance As VB6AppearanceConstants = VB6AppearanceConstants.ThreeD
        ''' <summary>VB6 keeps drawn graphics; Windows Forms repaints, so the drawing stays either way.</summary>
        Public Property AutoRedraw() As Boolean
        ''' <summary>VB6 AutoSize fits the box to its Picture.</summary>
        Public Shadows Property AutoSize() As Boolean
            Get
                Return m_AutoSize
            End Get
            Set(ByVal value As Boolean)
                m_AutoSize = value
                FitPicture()
            End Set
        End Property
        Private m_AutoSize As Boolean
        Public Property Picture() As Image
            Get
                Return Me.BackgroundImage
            End Get
            Set(ByVal value As Image)
                Me.BackgroundImage = value
                FitPicture()
            End Set
        End Property
        Private Sub FitPicture()
            ' The picture goes into BackgroundImage. A Windows Forms Panel tiles its background
            ' image by default, so a box larger than its picture repeats the picture. VB6 draws
            ' the picture once, at the top-left corner of the box.
            If m_AutoSize AndAlso Me.BackgroundImage IsNot Nothing Then Me.ClientSize = Me.BackgroundImage.Size
        End Sub
        Public Shadows Property BorderStyle() As VB6BorderStyleConstants
            Get
                Return m_Border
            End Get
            Set(ByVal value As VB6BorderStyleConstants)
                m_Border = value
                ApplyBorder()
            End Set
        End Property
        Public Property Appearance() As VB6AppearanceConstants
            Get
                Return m_Appearance
            End Get
            Set(ByVal value As VB6AppearanceConstants)
                m_Appearance = value
                ApplyBorder()
            End Set
        End Property
        Private Sub ApplyBorder()
            If m_Border = VB6BorderStyleConstants.None Then
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
            ElseIf m_Appearance = VB6AppearanceConstants.Flat Then
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Else
                MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
            End If
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Me.SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.ResumeLayout(False)
        End Sub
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

    Public Class VB6ComboBox
        Inherits ComboBox
        ''' <summary>VB6 Click: raised when the selected item changes (by the user or by code).</summary>
        Public Shadows Event Click()
        Private m_NewIndex As Integer = -1
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.Live(Me) Then RaiseEvent Click()
        End Sub
        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            m_NewIndex = VB6Lists.AddItem(Me.Items, Item, Index)
        End Sub
        Public Sub RemoveItem(ByVal Index As Integer)
            Me.Items.RemoveAt(Index)
        End Sub
        Public Sub Clear()
            Me.Items.Clear()
            m_NewIndex = -1
        End Sub
        Public ReadOnly Property NewIndex() As Integer
            Get
                Return m_NewIndex
            End Get
        End Property
        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Return VB6Lists.GetData(Me.Items, Index)
            End Get
            Set(ByVal value As Integer)
                VB6Lists.SetData(Me.Items, Index, value)
            End Set
        End Property
        Public Property List(ByVal Index As Integer) As String
            Get
                Return VB6Lists.GetText(Me.Items, Index)
            End Get
            Set(ByVal value As String)
                VB6Lists.SetText(Me.Items, Index, value)
            End Set
        End Property
        Public ReadOnly Property ListCount() As Integer
            Get
                Return Me.Items.Count
            End Get
        End Property
        Public Property ListIndex() As Integer
            Get
                Return Me.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                Me.SelectedIndex = value
            End Set
        End Property
        Public Property Style() As VBRUN.ComboBoxConstants
            Get
                Select Case Me.DropDownStyle
                    Case ComboBoxStyle.Simple : Return VBRUN.ComboBoxConstants.vbComboSimple
                    Case ComboBoxStyle.DropDownList : Return VBRUN.ComboBoxConstants.vbComboDropdownList
                    Case Else : Return VBRUN.ComboBoxConstants.vbComboDropdown
                End Select
            End Get
            Set(ByVal value As VBRUN.ComboBoxConstants)
                Select Case value
                    Case VBRUN.ComboBoxConstants.vbComboSimple : Me.DropDownStyle = ComboBoxStyle.Simple
                    Case VBRUN.ComboBoxConstants.vbComboDropdownList : Me.DropDownStyle = ComboBoxStyle.DropDownList
                    Case Else : Me.DropDownStyle = ComboBoxStyle.DropDown
                End Select
            End Set
        End Property
        Public Sub SetFocus()
            Me.Focus()
        End Sub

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

    Public Class VB6ListBox
        Inherits ListBox
        ''' <summary>VB6 Click: raised when the selection changes.</summary>
        Public Shadows Event Click()
        Private m_NewIndex As Integer = -1
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.Live(Me) Then RaiseEvent Click()
        End Sub
        ''' <summary>The designer's ItemData list ("name" CR data...), applied to the items present.</summary>
        Public Property ItemDataValues() As String
            Get
                Return m_ItemDataValues
            End Get
            Set(ByVal value As String)
                m_ItemDataValues = value
                ApplyItemData(Me.Items, value)
            End Set
        End Property
        Private m_ItemDataValues As String = ""
        Friend Shared Sub ApplyItemData(ByVal items As IList, ByVal value As String)
            If value Is Nothing Then Return
            Dim parts() As String = value.Split(ChrW(13))
            For i As Integer = 1 To parts.Length - 1
                If i - 1 < items.Count AndAlso IsNumeric(parts(i)) Then VB6Lists.SetData(items, i - 1, CInt(parts(i)))
            Next
        End Sub
        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            m_NewIndex = VB6Lists.AddItem(Me.Items, Item, Index)
        End Sub
        Public Sub RemoveItem(ByVal Index As Integer)
            Me.Items.RemoveAt(Index)
        End Sub
        Public Sub Clear()
            Me.Items.Clear()
            m_NewIndex = -1
        End Sub
        Public ReadOnly Property NewIndex() As Integer
            Get
                Return m_NewIndex
            End Get
        End Property
        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Return VB6Lists.GetData(Me.Items, Index)
            End Get
            Set(ByVal value As Integer)
                VB6Lists.SetData(Me.Items, Index, value)
            End Set
        End Property
        Public Property List(ByVal Index As Integer) As String
            Get
                Return VB6Lists.GetText(Me.Items, Index)
            End Get
            Set(ByVal value As String)
                VB6Lists.SetText(Me.Items, Index, value)
            End Set
        End Property
        Public ReadOnly Property ListCount() As Integer
            Get
                Return Me.Items.Count
            End Get
        End Property
        Public Property ListIndex() As Integer
            Get
                Return Me.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                Me.SelectedIndex = value
            End Set
        End Property
        Public ReadOnly Property SelCount() As Integer
            Get
                Return Me.SelectedIndices.Count
            End Get
        End Property
        Public Property Selected(ByVal Index As Integer) As Boolean
            Get
                Return Me.GetSelected(Index)
            End Get
            Set(ByVal value As Boolean)
                Me.SetSelected(Index, value)
            End Set
        End Property
    End Class

    ''' <summary>A VB6 list box with check boxes: Selected is the check mark.</summary>
    Public Class VB6CheckedListBoxBase
        Inherits CheckedListBox
        ''' <summary>Checks or unchecks an item (VB6 Selected).</summary>
        Public Sub set_Selected(ByVal Index As Integer, ByVal value As Boolean)
            Me.SetItemChecked(Index, value)
        End Sub
    End Class

    Public Class VB6CheckedListBox
        Inherits VB6CheckedListBoxBase
        Public Shadows Event Click()
        Private m_NewIndex As Integer = -1
        Private m_ItemDataValues As String = ""
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If VB6Support.Live(Me) Then RaiseEvent Click()
        End Sub
        Public Property ItemDataValues() As String
            Get
                Return m_ItemDataValues
            End Get
            Set(ByVal value As String)
                m_ItemDataValues = value
                VB6ListBox.ApplyItemData(Me.Items, value)
            End Set
        End Property
        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            m_NewIndex = VB6Lists.AddItem(Me.Items, Item, Index)
        End Sub
        Public Sub RemoveItem(ByVal Index As Integer)
            Me.Items.RemoveAt(Index)
        End Sub
        Public Sub Clear()
            Me.Items.Clear()
            m_NewIndex = -1
        End Sub
        Public ReadOnly Property NewIndex() As Integer
            Get
                Return m_NewIndex
            End Get
        End Property
        Public Property ItemData(ByVal Index As Integer) As Integer
            Get
                Return VB6Lists.GetData(Me.Items, Index)
            End Get
            Set(ByVal value As Integer)
                VB6Lists.SetData(Me.Items, Index, value)
            End Set
        End Property
        Public Property List(ByVal Index As Integer) As String
            Get
                Return VB6Lists.GetText(Me.Items, Index)
            End Get
            Set(ByVal value As String)
                VB6Lists.SetText(Me.Items, Index, value)
            End Set
        End Property
        Public ReadOnly Property ListCount() As Integer
            Get
                Return Me.Items.Count
            End Get
        End Property
        Public Property ListIndex() As Integer
            Get
                Return Me.SelectedIndex
            End Get
            Set(ByVal value As Integer)
                Me.SelectedIndex = value
            End Set
        End Property
        Public ReadOnly Property SelCount() As Integer
            Get
                Return Me.CheckedIndices.Count
            End Get
        End Property
        Public Property Selected(ByVal Index As Integer) As Boolean
            Get
                Return Me.GetItemChecked(Index)
            End Get
            Set(ByVal value As Boolean)
                set_Selected(Index, value)
            End Set
        End Property
    End Class

    Public Class VB6MaskEdBox
        Inherits MaskedTextBox
        Public Event Change()
        Private m_ClipMode As MSMask.ClipModeConstants
        ''' <summary>Moves to the next control when the mask is filled.</summary>
        Public Property AutoTab() As Boolean
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If VB6Support.Live(Me) Then RaiseEvent Change()
            If AutoTab AndAlso Me.Focused AndAlso Me.Mask <> "" AndAlso Me.MaskCompleted Then Me.Parent?.SelectNextControl(Me, True, True, True, True)
        End Sub
        ''' <summary>An unset value (Nothing) clears the box, as in VB6 (Mono's box fails on Nothing).</summary>
        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = If(value, "")
            End Set
        End Property
        ''' <summary>
        ''' As on .NET (Mono's box empties the text on each Mask set, and puts TextMaskFormat back to
        ''' IncludeLiterals): the mask the box already has keeps the text, a mask put on a box without
        ''' one takes the text typed so far, and the box keeps its TextMaskFormat.
        ''' </summary>
        Public Shadows Property Mask() As String
            Get
                Return MyBase.Mask
            End Get
            Set(ByVal value As String)
                If value = MyBase.Mask Then Exit Property
                Dim s As String = If(MyBase.Mask = "", MyBase.Text, "")
                Dim i As Integer = Me.SelectionStart
                Dim f As MaskFormat = Me.TextMaskFormat
                MyBase.Mask = value
                Me.TextMaskFormat = f
                If s <> "" Then MyBase.Text = s : Me.SelectionStart = i
            End Set
        End Property
        ''' <summary>Whether cut/copy include the mask's literals.</summary>
        Public Property ClipMode() As MSMask.ClipModeConstants
            Get
                Return m_ClipMode
            End Get
            Set(ByVal value As MSMask.ClipModeConstants)
                m_ClipMode = value
                Me.CutCopyMaskFormat = If(value = MSMask.ClipModeConstants.mskExcludeLiterals, MaskFormat.ExcludePromptAndLiterals, MaskFormat.IncludeLiterals)
            End Set
        End Property
        ''' <summary>The text as shown: literals in place, empty positions blank.</summary>
        Public ReadOnly Property FormattedText() As String
            Get
                If Me.MaskedTextProvider Is Nothing Then Return Me.Text
                Return Me.MaskedTextProvider.ToString(False, True)
            End Get
        End Property
        ''' <summary>The text without the mask's literals.</summary>
        Public ReadOnly Property ClipText() As String
            Get
                If Me.MaskedTextProvider Is Nothing Then Return Me.Text
                Return Me.MaskedTextProvider.ToString(False, False)
            End Get
        End Property
        Public Sub SetFocus()
            Me.Focus()
        End Sub

    End Class

    Public Class VB6Menu
        Inherits ToolStripMenuItem
        Public Property HelpContextID() As Integer
        Public Property Caption() As String
            Get
                Return Me.Text
            End Get
            Set(ByVal value As String)
                Me.Text = value
            End Set
        End Property

        ''' <summary>VB6 Visible: whether the item is in its menu.</summary>
        Public Shadows Property Visible() As Boolean
            Get
                Return Me.Available
            End Get
            Set(ByVal value As Boolean)
                Me.Available = value
            End Set
        End Property
    End Class

    Public Class VB6MainMenu
        Inherits MenuStrip
    End Class

End Namespace
