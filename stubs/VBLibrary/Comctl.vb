' Stands in for the VB6-migration support library: the common controls (tab, status bar, toolbar,
' tree, image list, timer, line, shape, common dialog, user control base) on Windows Forms.

Namespace Global.VBLibrary

    ''' <summary>Base of the non-visual VB6 controls placed on a form by the designer.</summary>
    Public Class VB6Component
        Inherits Component
        Implements ISupportInitialize
        Public Property Name() As String = ""
        Public Property Name6() As String = ""
        Public Property ParentForm() As Form
        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class VB6SSTabBase
        Inherits TabControl
        Friend ReadOnly m_All As New List(Of TabPage)
        Friend Function Page(ByVal Index As Integer) As TabPage
            Return m_All(Index)
        End Function
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim tp As TabPage = TryCast(e.Control, TabPage)
            If tp IsNot Nothing AndAlso Not m_All.Contains(tp) Then m_All.Add(tp)
        End Sub
        ''' <summary>A disabled tab can't be selected by the user (code still may) and its controls are disabled.</summary>
        Public Sub set_TabEnabled(ByVal Index As Integer, ByVal value As Boolean)
            Page(Index).Enabled = value
        End Sub
        Friend m_PorCodigo As Boolean
        Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
            If e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled AndAlso Not m_PorCodigo Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub
    End Class

    ''' <summary>VB6 SSTab: tabs numbered as designed (hidden ones keep their number).</summary>
    Public Class VB6SSTab
        Inherits VB6SSTabBase
        Implements ISupportInitialize
        Public Shadows Event Click(ByRef PreviousTab As Short)
        Private m_Prev As Integer = 0
        Private m_Wanted As Integer = -1

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Me.SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.ResumeLayout(False)
            If m_Wanted >= 0 AndAlso m_Wanted < m_All.Count Then Tab = m_Wanted
        End Sub

        Public Property Tab() As Short
            Get
                If Me.SelectedTab Is Nothing Then Return CShort(Math.Max(m_Wanted, 0))
                Return CShort(m_All.IndexOf(Me.SelectedTab))
            End Get
            Set(ByVal value As Short)
                m_Wanted = value
                m_PorCodigo = True
                If value < m_All.Count AndAlso Me.TabPages.Contains(m_All(value)) Then Me.SelectedTab = m_All(value)
                m_PorCodigo = False
            End Set
        End Property
        Public Property TabCaption(ByVal Index As Integer) As String
            Get
                Return Page(Index).Text
            End Get
            Set(ByVal value As String)
                Page(Index).Text = value
            End Set
        End Property
        Public Property TabEnabled(ByVal Index As Integer) As Boolean
            Get
                Return Page(Index).Enabled
            End Get
            Set(ByVal value As Boolean)
                set_TabEnabled(Index, value)
            End Set
        End Property
        ''' <summary>Hides or shows a tab, keeping the designed order.</summary>
        Public Property TabVisible(ByVal Index As Integer) As Boolean
            Get
                Return Me.TabPages.Contains(Page(Index))
            End Get
            Set(ByVal value As Boolean)
                Dim tp As TabPage = Page(Index)
                If value = Me.TabPages.Contains(tp) Then Return
                If Not value Then
                    Me.TabPages.Remove(tp)
                Else
                    Dim pos As Integer = 0
                    For i As Integer = 0 To Index - 1
                        If Me.TabPages.Contains(m_All(i)) Then pos += 1
                    Next
                    Me.TabPages.Insert(pos, tp)
                End If
            End Set
        End Property
        Public Property TabCaptionAlignment() As StringAlignment
        Public Property TabMaxWidth() As Single
            Get
                Return m_MaxW
            End Get
            Set(ByVal value As Single)
                m_MaxW = value
                If value > 0 Then Me.ItemSize = New Size(VB6Support.TwipsToPixels(value), Me.ItemSize.Height)
            End Set
        End Property
        Private m_MaxW As Single
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim prev As Short = CShort(m_Prev)
            m_Prev = Tab
            If prev <> m_Prev AndAlso VB6Support.Live(Me) Then RaiseEvent Click(prev)
        End Sub
        Public Shadows Property Width() As Single
            Get
                Return VB6Support.PixelsToTwips(MyBase.Width)
            End Get
            Set(ByVal value As Single)
                MyBase.Width = VB6Support.TwipsToPixels(value)
            End Set
        End Property
    End Class

    ''' <summary>Reads the VB6 settings the designer keeps in a Tag ("Name" CR "Value" LF ...).</summary>
    Friend Module VB6Tags
        Public Function TagValue(ByVal tag As Object, ByVal name As String) As String
            If tag Is Nothing Then Return ""
            For Each pair As String In CStr(tag).Split(ChrW(10))
                Dim kv() As String = pair.Split(ChrW(13))
                If kv.Length = 2 AndAlso String.Equals(kv(0), name, StringComparison.OrdinalIgnoreCase) Then Return kv(1)
            Next
            Return ""
        End Function
    End Module

    ''' <summary>VB6 StatusBar over a StatusStrip; Panels(1) is the first panel.</summary>
    Public Class VB6StatusBar
        Inherits Control
        Implements ISupportInitialize
        Public Property StatusStrip() As StatusStrip
        Public Sub New()
            Me.Visible = False
        End Sub
        Public ReadOnly Property Panels() As VB6Panels
            Get
                Return New VB6Panels(Me.StatusStrip)
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ''' <summary>Applies the panels' VB6 AutoSize (spring) and MinWidth (twips) kept in their Tags.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Me.StatusStrip Is Nothing Then Return
            For Each it As ToolStripItem In Me.StatusStrip.Items
                Dim lbl As ToolStripStatusLabel = TryCast(it, ToolStripStatusLabel)
                If lbl Is Nothing Then Continue For
                If VB6Tags.TagValue(lbl.Tag, "AutoSize") = "1" Then lbl.Spring = True
                Dim mw As String = VB6Tags.TagValue(lbl.Tag, "MinWidth")
                If IsNumeric(mw) Then lbl.Width = Math.Max(lbl.Width, VB6Support.TwipsToPixels(CSng(mw)))
            Next
        End Sub
    End Class

    Public Class VB6Panels
        Private ReadOnly m_Strip As StatusStrip
        Friend Sub New(ByVal strip As StatusStrip)
            m_Strip = strip
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Integer) As ToolStripStatusLabel
            Get
                Return m_Strip.Items.OfType(Of ToolStripStatusLabel)()(Index - 1)
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return m_Strip.Items.OfType(Of ToolStripStatusLabel)().Count()
            End Get
        End Property
    End Class

    ''' <summary>A toolbar button; its Key comes from the designer's Tag (or is set for a button made in code).</summary>
    Public Class VB6Button
        Friend ReadOnly Item As ToolStripItem
        Private m_Key As String = ""
        Private m_Enabled As Boolean = True
        Public Sub New()
        End Sub
        Friend Sub New(ByVal item As ToolStripItem)
            Me.Item = item
        End Sub
        Public Property Key() As String
            Get
                If Item Is Nothing Then Return m_Key
                Return VB6Tags.TagValue(Item.Tag, "Key")
            End Get
            Set(ByVal value As String)
                m_Key = value
                If Item IsNot Nothing Then Item.Tag = "Key" & vbCr & value & vbLf
            End Set
        End Property
        Public Property Enabled() As Boolean
            Get
                Return If(Item Is Nothing, m_Enabled, Item.Enabled)
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                If Item IsNot Nothing Then Item.Enabled = value
            End Set
        End Property
    End Class

    ''' <summary>VB6 Toolbar over a ToolStrip: Buttons(1) is the first button, Buttons("KEY") by key.</summary>
    Public Class VB6Toolbar
        Inherits Control
        Implements ISupportInitialize
        Public Event ButtonClick(ByVal Button As VB6Button)
        Private m_Strip As ToolStrip
        Private ReadOnly m_Buttons As New Dictionary(Of ToolStripItem, VB6Button)
        Public Sub New()
            Me.Visible = False
        End Sub
        Public Property ImageList() As VB6ImageList
        ''' <summary>
        ''' ButtonHeight and ButtonWidth are only stored here and leave every button at its own
        ''' size, whereas the VB6 Toolbar sizes all of its buttons by them.
        ''' </summary>
        Public Property ButtonHeight() As Single
        Public Property ButtonWidth() As Single
        Public Property ToolStrip() As ToolStrip
            Get
                Return m_Strip
            End Get
            Set(ByVal value As ToolStrip)
                If m_Strip IsNot Nothing Then RemoveHandler m_Strip.ItemClicked, AddressOf Strip_ItemClicked
                m_Strip = value
                If m_Strip IsNot Nothing Then AddHandler m_Strip.ItemClicked, AddressOf Strip_ItemClicked
            End Set
        End Property
        Friend Function ButtonOf(ByVal it As ToolStripItem) As VB6Button
            Dim b As VB6Button = Nothing
            If Not m_Buttons.TryGetValue(it, b) Then b = New VB6Button(it) : m_Buttons(it) = b
            Return b
        End Function
        Private Sub Strip_ItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs)
            If TypeOf e.ClickedItem Is ToolStripButton Then RaiseEvent ButtonClick(ButtonOf(e.ClickedItem))
        End Sub
        Public ReadOnly Property Buttons() As VB6Buttons
            Get
                Return New VB6Buttons(Me)
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If m_Strip IsNot Nothing AndAlso Me.ImageList IsNot Nothing AndAlso m_Strip.ImageList Is Nothing Then m_Strip.ImageList = Me.ImageList.ImageList
        End Sub
    End Class

    Public Class VB6Buttons
        Private ReadOnly m_Bar As VB6Toolbar
        Friend Sub New(ByVal bar As VB6Toolbar)
            m_Bar = bar
        End Sub
        Default Public ReadOnly Property Item(ByVal Index As Object) As VB6Button
            Get
                If TypeOf Index Is String Then
                    For Each it As ToolStripItem In m_Bar.ToolStrip.Items
                        If String.Equals(VB6Tags.TagValue(it.Tag, "Key"), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return m_Bar.ButtonOf(it)
                    Next
                    Throw New ArgumentException("Toolbar button not found: " & CStr(Index))
                End If
                Return m_Bar.ButtonOf(m_Bar.ToolStrip.Items(CInt(Index) - 1))
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return m_Bar.ToolStrip.Items.Count
            End Get
        End Property
    End Class

    Public Class VB6ImageList
        Inherits VB6Component
        Public Property ImageList() As ImageList
        ''' <summary>
        ''' MaskColor is only stored here, so no colour in the images becomes transparent; the VB6
        ''' ImageList uses it as the transparent colour when UseMaskColor is set.
        ''' </summary>
        Public Property MaskColor() As Color
    End Class

    ''' <summary>VB6 TreeView node: Key, Index (1-based, order of addition), Image (1-based in the tree's ImageList).</summary>
    Public Class VB6Node
        Inherits TreeNode
        Public Property Key() As String
            Get
                Return Me.Name
            End Get
            Set(ByVal value As String)
                Me.Name = value
            End Set
        End Property
        Public Shadows ReadOnly Property Index() As Integer
            Get
                Dim tv As VB6TreeView = TryCast(Me.TreeView, VB6TreeView)
                Return If(tv Is Nothing, -1, tv.m_Added.IndexOf(Me) + 1)
            End Get
        End Property
        Public Shadows ReadOnly Property Parent() As VB6Node
            Get
                Return TryCast(MyBase.Parent, VB6Node)
            End Get
        End Property
        Public ReadOnly Property Children() As Integer
            Get
                Return Me.Nodes.Count
            End Get
        End Property
        Public ReadOnly Property Child() As VB6Node
            Get
                Return If(Me.Nodes.Count = 0, Nothing, TryCast(Me.Nodes(0), VB6Node))
            End Get
        End Property
        Public ReadOnly Property FirstSibling() As VB6Node
            Get
                Dim sib As TreeNodeCollection = If(MyBase.Parent Is Nothing, Me.TreeView.Nodes, MyBase.Parent.Nodes)
                Return TryCast(sib(0), VB6Node)
            End Get
        End Property
        Public ReadOnly Property [Next]() As VB6Node
            Get
                Return TryCast(Me.NextNode, VB6Node)
            End Get
        End Property
        Public Property Expanded() As Boolean
            Get
                Return Me.IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then Me.Expand() Else Me.Collapse()
            End Set
        End Property
        ''' <summary>
        ''' Only a number is taken here, 1-based against the tree's ImageList, while a VB6 Node's
        ''' Image also accepts the key of a ListImage.
        ''' </summary>
        Public Property Image() As Integer
            Get
                Return Me.ImageIndex + 1
            End Get
            Set(ByVal value As Integer)
                Me.ImageIndex = value - 1
                Me.SelectedImageIndex = value - 1
            End Set
        End Property
    End Class

    Public Class VB6Nodes
        Private ReadOnly m_Tree As VB6TreeView
        Friend Sub New(ByVal tree As VB6TreeView)
            m_Tree = tree
        End Sub
        ''' <summary>A node by its 1-based index or by its key.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As VB6Node
            Get
                If TypeOf Index Is String Then Return CType(Find(Index), VB6Node)
                Return m_Tree.m_Added(CInt(Index) - 1)
            End Get
        End Property
        Private Function Find(ByVal relative As Object) As TreeNode
            If relative Is Nothing Then Return Nothing
            If TypeOf relative Is TreeNode Then Return CType(relative, TreeNode)
            Dim f() As TreeNode = m_Tree.BaseNodes.Find(CStr(relative), True)
            If f.Length = 0 Then Throw New ArgumentException("Node not found: " & CStr(relative))
            Return f(0)
        End Function
        ''' <summary>Adds a node relative to another: tvwFirst/Last/Next/Previous among its siblings, tvwChild under it.</summary>
        Public Function Add(Optional ByVal Relative As Object = Nothing, Optional ByVal Relationship As Object = Nothing, Optional ByVal Key As Object = Nothing, Optional ByVal Text As Object = Nothing, Optional ByVal Image As Object = Nothing, Optional ByVal SelectedImage As Object = Nothing) As VB6Node
            Dim n As New VB6Node()
            ' Any key is accepted here, even one already used in the tree, whereas VB6 raises an
            ' error for a key that is not unique. A later lookup by that key then gets whichever
            ' node TreeNodeCollection.Find returns first.
            n.Key = If(Key Is Nothing, "", CStr(Key))
            n.Text = If(Text Is Nothing, "", CStr(Text))
            ' Images are given only by number: CInt fails on a ListImage key, which VB6 accepts. A
            ' value of 0 or less leaves the node without an image index set.
            If Image IsNot Nothing AndAlso CInt(Image) > 0 Then n.Image = CInt(Image)
            If SelectedImage IsNot Nothing AndAlso CInt(SelectedImage) > 0 Then n.SelectedImageIndex = CInt(SelectedImage) - 1
            Dim rel As TreeNode = Find(Relative)
            Dim how As Integer = If(Relationship Is Nothing, 1, CInt(Relationship))
            If rel Is Nothing Then
                If how = 0 Then m_Tree.BaseNodes.Insert(0, n) Else m_Tree.BaseNodes.Add(n)
            Else
                Dim siblings As TreeNodeCollection = If(rel.Parent Is Nothing, m_Tree.BaseNodes, rel.Parent.Nodes)
                Select Case how
                    Case MSComctlLib.TreeRelationshipConstants.tvwChild : rel.Nodes.Add(n)
                    Case MSComctlLib.TreeRelationshipConstants.tvwFirst : siblings.Insert(0, n)
                    Case MSComctlLib.TreeRelationshipConstants.tvwNext : siblings.Insert(rel.Index + 1, n)
                    Case MSComctlLib.TreeRelationshipConstants.tvwPrevious : siblings.Insert(rel.Index, n)
                    Case Else : siblings.Add(n)
                End Select
            End If
            m_Tree.m_Added.Add(n)
            Return n
        End Function
        Public Sub Clear()
            m_Tree.BaseNodes.Clear()
            m_Tree.m_Added.Clear()
        End Sub
        Public ReadOnly Property Count() As Integer
            Get
                Return m_Tree.m_Added.Count
            End Get
        End Property
    End Class

    Public Class VB6TreeView
        Inherits TreeView
        Public Event NodeClick(ByVal Node As VB6Node)
        Friend ReadOnly m_Added As New List(Of VB6Node)
        Friend ReadOnly Property BaseNodes() As TreeNodeCollection
            Get
                Return MyBase.Nodes
            End Get
        End Property
        Private m_Images As VB6ImageList
        Private m_Style As MSComctlLib.TreeStyleConstants = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
        Public Shadows ReadOnly Property Nodes() As VB6Nodes
            Get
                Return New VB6Nodes(Me)
            End Get
        End Property
        Public Shadows Property ImageList() As VB6ImageList
            Get
                Return m_Images
            End Get
            Set(ByVal value As VB6ImageList)
                m_Images = value
                MyBase.ImageList = If(value Is Nothing, Nothing, value.ImageList)
            End Set
        End Property
        ''' <summary>Indentation in twips.</summary>
        Public Property Indentation() As Single
            Get
                Return VB6Support.PixelsToTwips(Me.Indent)
            End Get
            Set(ByVal value As Single)
                Me.Indent = Math.Max(VB6Support.TwipsToPixels(value), 0)
            End Set
        End Property
        Public Shadows Property LabelEdit() As MSComctlLib.LabelEditConstants
            Get
                Return If(MyBase.LabelEdit, MSComctlLib.LabelEditConstants.tvwAutomatic, MSComctlLib.LabelEditConstants.tvwManual)
            End Get
            Set(ByVal value As MSComctlLib.LabelEditConstants)
                MyBase.LabelEdit = (value = MSComctlLib.LabelEditConstants.tvwAutomatic)
            End Set
        End Property
        ''' <summary>tvwTextOnly hides lines and plus/minus; the full style shows them.</summary>
        Public Property Style() As MSComctlLib.TreeStyleConstants
            Get
                Return m_Style
            End Get
            Set(ByVal value As MSComctlLib.TreeStyleConstants)
                m_Style = value
                Me.ShowLines = (value And 4) <> 0
                ' Only the lines bit (4) and the plus/minus bit (2) are read, and plus/minus also
                ' needs lines. For tvwPlusMinusText (2), 2 And 4 gives 0, so neither lines nor
                ' plus/minus boxes show, whereas VB6 shows the boxes for that style. The picture
                ' bit (1) is ignored, so images appear whenever an ImageList is set.
                Me.ShowPlusMinus = (value And 2) <> 0 AndAlso Me.ShowLines
            End Set
        End Property
        Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            Dim n As VB6Node = TryCast(e.Node, VB6Node)
            If n IsNot Nothing Then RaiseEvent NodeClick(n)
        End Sub
    End Class

    ''' <summary>VB6 Timer: Timer event every Interval milliseconds while Enabled (Interval 0 stops it).</summary>
    Public Class VB6Timer
        Inherits VB6Component
        Public Event Timer()
        Private WithEvents m_Timer As New System.Windows.Forms.Timer()
        Private m_Enabled As Boolean = True
        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
        Public Property Interval() As Integer
            Get
                Return If(m_Interval = 0, 0, m_Timer.Interval)
            End Get
            Set(ByVal value As Integer)
                m_Interval = value
                If value > 0 Then m_Timer.Interval = value
                m_Timer.Enabled = m_Enabled AndAlso value > 0
            End Set
        End Property
        Private m_Interval As Integer
        Public Property Enabled() As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                m_Timer.Enabled = value AndAlso m_Interval > 0
            End Set
        End Property
        Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
            RaiseEvent Timer()
        End Sub
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A VB6 graphic (line or shape) drawn on its container, in twips.</summary>
    Public MustInherit Class VB6Graphic
        Inherits VB6Component
        Private m_Container As Control
        Public Property Container() As Control
            Get
                Return m_Container
            End Get
            Set(ByVal value As Control)
                If m_Container IsNot Nothing Then RemoveHandler m_Container.Paint, AddressOf Container_Paint
                m_Container = value
                If m_Container IsNot Nothing Then AddHandler m_Container.Paint, AddressOf Container_Paint : m_Container.Invalidate()
            End Set
        End Property
        Private Sub Container_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Draw(e.Graphics)
        End Sub
        Protected MustOverride Sub Draw(ByVal g As Graphics)
        Protected Shared Function Px(ByVal tw As Single) As Integer
            Return VB6Support.TwipsToPixels(tw)
        End Function
    End Class

    Public Class VB6Line
        Inherits VB6Graphic
        Public Property X1() As Single
        Public Property X2() As Single
        Public Property Y1() As Single
        Public Property Y2() As Single
        Protected Overrides Sub Draw(ByVal g As Graphics)
            ' Every line is drawn one pixel wide in the system's dark control colour. The VB6 Line
            ' control takes its colour, width and dash style from BorderColor, BorderWidth and
            ' BorderStyle, none of which this stub has.
            g.DrawLine(SystemPens.ControlDark, Px(X1), Px(Y1), Px(X2), Px(Y2))
        End Sub
    End Class

    Public Class VB6Shape
        Inherits VB6Graphic
        Public Property Left() As Single
        Public Property Top() As Single
        Public Property Width() As Single
        Public Property Height() As Single
        Protected Overrides Sub Draw(ByVal g As Graphics)
            ' The outline is always a rectangle in that same fixed colour. The VB6 Shape control's
            ' Shape setting (ovals, circles, rounded forms) and its fill and border settings have
            ' no counterpart here.
            g.DrawRectangle(SystemPens.ControlDark, Px(Left), Px(Top), Px(Width) - 1, Px(Height) - 1)
        End Sub
    End Class

    ''' <summary>VB6 CommonDialog: the .NET dialogs it opens.</summary>
    Public Class VB6CommonDialog
        Inherits VB6Component
        Public Property CancelError() As Boolean
        Public Property ColorDialog() As ColorDialog
        Public Property FontDialog() As FontDialog
        Public Property OpenFileDialog() As OpenFileDialog
        Public Property PrintDialog() As PrintDialog
        Public Property SaveFileDialog() As SaveFileDialog
        Public Property FontSize() As Single
        Public Property DialogTitle() As String = ""
        Public Property InitDir() As String = ""
        Public Property Filter() As String = ""
        Public Property FileName() As String = ""
        ''' <summary>
        ''' VB6 Action: 1 shows the Open dialog, 2 the Save As dialog; the chosen file goes to
        ''' FileName. A cancel raises error 32755 when CancelError is set.
        ''' </summary>
        Public WriteOnly Property Action() As Short
            Set(ByVal value As Short)
                Dim d As FileDialog
                Select Case value
                    Case 1 : d = If(OpenFileDialog, New OpenFileDialog)
                    Case 2 : d = If(SaveFileDialog, New SaveFileDialog)
                    ' Only Open (1) and Save As (2) are served, and every other value raises error
                    ' 380. The VB6 CommonDialog also opens the Color (3), Font (4), Print (5) and
                    ' Help (6) dialogs through Action. Its Flags settings have no counterpart here
                    ' either.
                    Case Else : Err.Raise(380, , "Invalid property value")
                End Select
                d.Title = DialogTitle
                d.InitialDirectory = InitDir
                d.Filter = Filter
                d.FileName = FileName
                If d.ShowDialog(ParentForm) = DialogResult.OK Then
                    FileName = d.FileName
                ElseIf CancelError Then
                    Err.Raise(32755, , "Cancel was selected.")
                End If
            End Set
        End Property
    End Class

    ''' <summary>Base of the suite's own user controls.</summary>
    Public Class VB6UserControl
        Inherits UserControl
        Implements ISupportInitialize
        Private m_Align As VBRUN.AlignConstants
        Private m_BackStyle As VB6BackStyleConstants = VB6BackStyleConstants.Opaque
        ''' <summary>VB6 Align: docks the control to an edge of its form.</summary>
        Public Property Align() As VBRUN.AlignConstants
            Get
                Return m_Align
            End Get
            Set(ByVal value As VBRUN.AlignConstants)
                m_Align = value
                Select Case value
                    Case VBRUN.AlignConstants.vbAlignTop : Me.Dock = DockStyle.Top
                    Case VBRUN.AlignConstants.vbAlignBottom : Me.Dock = DockStyle.Bottom
                    Case VBRUN.AlignConstants.vbAlignLeft : Me.Dock = DockStyle.Left
                    Case VBRUN.AlignConstants.vbAlignRight : Me.Dock = DockStyle.Right
                    Case Else : Me.Dock = DockStyle.None
                End Select
            End Set
        End Property
        ''' <summary>
        ''' AutoRedraw and ScaleMode are only stored. Graphics are not kept between repaints and
        ''' coordinates are not rescaled, as they would be on a VB6 UserControl.
        ''' </summary>
        Public Property AutoRedraw() As Boolean
        Public Property ScaleMode() As VBRUN.ScaleModeConstants = VBRUN.ScaleModeConstants.vbTwips
        ''' <summary>Transparent lets the container show through.</summary>
        Public Property BackStyle() As VB6BackStyleConstants
            Get
                Return m_BackStyle
            End Get
            Set(ByVal value As VB6BackStyleConstants)
                m_BackStyle = value
                If value = VB6BackStyleConstants.Transparent Then
                    Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
                    Me.BackColor = Color.Transparent
                End If
            End Set
        End Property
        ''' <summary>Hidden while the program runs.</summary>
        Public Property InvisibleAtRuntime() As Boolean
            Get
                Return m_Invisible
            End Get
            Set(ByVal value As Boolean)
                m_Invisible = value
                If value Then Me.Visible = False
            End Set
        End Property
        Private m_Invisible As Boolean
        ''' <summary>The control sees the keys typed in its own controls first.</summary>
        Public Property KeyPreview() As Boolean
        Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
            If KeyPreview Then
                Const WM_KEYDOWN As Integer = &H100, WM_CHAR As Integer = &H102
                If m.Msg = WM_KEYDOWN Then
                    Dim e As New KeyEventArgs(CType(CInt(m.WParam), Keys) Or Control.ModifierKeys)
                    OnKeyDown(e)
                    If e.Handled Then Return True
                ElseIf m.Msg = WM_CHAR Then
                    Dim e As New KeyPressEventArgs(ChrW(CInt(m.WParam)))
                    OnKeyPress(e)
                    If e.Handled Then Return True
                End If
            End If
            Return MyBase.ProcessKeyPreview(m)
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Me.SuspendLayout()
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Me.ResumeLayout(False)
        End Sub
        Public Sub SetFocus()
            Me.Focus()
        End Sub
    End Class

End Namespace
