' Stands in for the VB6-migration support library: the form bases (VB6Form, VB6MdiForm),
' control arrays and the VB6 globals (App6, Screen6, Forms6) on plain Windows Forms.

Namespace Global.VBLibrary

    ''' <summary>Base of the migrated forms: VB6 form events, twips geometry, Load6/Unload6 life cycle.</summary>
    Public Class VB6Form
        Inherits Form

        Public Event QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short)
        Public Event Unload(ByRef Cancel As Short)
        Public Event Activate()

        ' The designers set tool tips on it without declaring it.
        Public ToolTip1 As New ToolTip()

        Private m_Initializing As Boolean
        Private m_Loaded As Boolean
        Private m_Unloading As Boolean
        Private m_Unloaded As Boolean
        Private m_MousePointer As VBRUN.MousePointerConstants
        Private m_BorderStyle As VBRUN.FormBorderStyleConstants = VBRUN.FormBorderStyleConstants.vbSizable
        Private ReadOnly m_Bound As New HashSet(Of Object)

        Public Sub New()
            MyBase.New()
            VisualBasic6_Support.LoadedForms.Add(Me)
        End Sub

        ''' <summary>Designers override it to build the controls; the base binds the form's control arrays.</summary>
        Protected Overridable Sub InitializeComponents()
            BindControlArrays()
        End Sub

        ''' <summary>True while the designer code runs; when it turns False the control arrays are bound.</summary>
        Public Property ObjectIsInitializing() As Boolean
            Get
                Return m_Initializing
            End Get
            Set(ByVal value As Boolean)
                m_Initializing = value
                If Not value Then BindControlArrays()
            End Set
        End Property

        ''' <summary>Names each VB6ControlArray field after itself (creating missing ones from the name_NNN
        ''' controls) and routes its items' events to the form's methods named array_Event(Index).</summary>
        Friend Sub BindControlArrays()
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
            Dim t As Type = Me.GetType()
            While t IsNot Nothing AndAlso t IsNot GetType(VB6Form)
                For Each fi As FieldInfo In t.GetFields(flags Or BindingFlags.DeclaredOnly)
                    If Not fi.FieldType.IsGenericType OrElse fi.FieldType.GetGenericTypeDefinition() IsNot GetType(VB6ControlArray(Of )) Then Continue For
                    ' A WithEvents array is held in a field named _array.
                    Dim nome As String = fi.Name.TrimStart("_"c)
                    Dim arr As IVB6ControlArray = CType(fi.GetValue(Me), IVB6ControlArray)
                    If arr Is Nothing Then
                        arr = CType(Activator.CreateInstance(fi.FieldType), IVB6ControlArray)
                        Dim itemType As Type = fi.FieldType.GetGenericArguments()(0)
                        For Each f2 As FieldInfo In t.GetFields(flags)
                            ' A WithEvents item is held in a field named _array_NNN.
                            Dim nomeItem As String = f2.Name.TrimStart("_"c)
                            If nomeItem.Length = nome.Length + 4 AndAlso nomeItem.StartsWith(nome & "_", StringComparison.OrdinalIgnoreCase) AndAlso itemType.IsAssignableFrom(f2.FieldType) Then
                                Dim c As Object = f2.GetValue(Me)
                                If c IsNot Nothing Then arr.AddObject(c)
                            End If
                        Next
                        If arr.Count = 0 Then Continue For
                        fi.SetValue(Me, arr)
                    End If
                    If m_Bound.Contains(arr) Then Continue For
                    m_Bound.Add(arr)
                    arr.Bind(Me, nome)
                Next
                t = t.BaseType
            End While
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If m_Loaded Then Return
            m_Loaded = True
            BindControlArrays()
            MyBase.OnLoad(e)
        End Sub

        ''' <summary>Runs the form's Load once, as VB6 does when a form is first referenced or loaded.</summary>
        Friend Sub Load6()
            If Not m_Loaded Then OnLoad(EventArgs.Empty)
        End Sub

        Friend ReadOnly Property IsUnloaded() As Boolean
            Get
                Return m_Unloaded
            End Get
        End Property

        Protected Overrides Sub OnActivated(ByVal e As EventArgs)
            MyBase.OnActivated(e)
            ' Windows Forms raises Activated when the user switches back from another program too,
            ' so this Activate fires then as well. In VB6, Activate occurs only when focus moves
            ' between forms of the same application.
            RaiseEvent Activate()
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            If e.Cancel OrElse m_Unloading Then Return
            Dim cancel As Short = 0
            Dim mode As Short
            Select Case e.CloseReason
                Case CloseReason.UserClosing : mode = If(m_ClosingFromCode, 1S, 0S)
                Case CloseReason.MdiFormClosing : mode = 4
                Case CloseReason.ApplicationExitCall : mode = 1
                Case CloseReason.WindowsShutDown : mode = 2
                Case CloseReason.TaskManagerClosing : mode = 3
                ' A form that closes because its owner closes (CloseReason.FormOwnerClosing) lands
                ' here and reports 1. VB6 reports vbFormOwner (5) in that case.
                Case Else : mode = 1
            End Select
            RaiseEvent QueryUnload(cancel, mode)
            If cancel = 0 Then RaiseEvent Unload(cancel)
            If cancel <> 0 Then
                e.Cancel = True
            Else
                m_Unloading = True
                m_Unloaded = True
            End If
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            VisualBasic6_Support.LoadedForms.Remove(Me)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            VisualBasic6_Support.LoadedForms.Remove(Me)
            MyBase.Dispose(disposing)
        End Sub

        Private m_ClosingFromCode As Boolean

        ''' <summary>Unload6: QueryUnload/Unload, then the form goes away (a new instance next time).</summary>
        Friend Function Unload6() As Boolean
            If m_Unloaded Then Return True
            If Not Me.IsHandleCreated Then
                Dim cancel As Short = 0
                RaiseEvent QueryUnload(cancel, 1S)
                If cancel = 0 Then RaiseEvent Unload(cancel)
                If cancel <> 0 Then Return False
                m_Unloaded = True
                Me.Dispose()
                Return True
            End If
            m_ClosingFromCode = True
            Try
                Me.Close()
            Finally
                m_ClosingFromCode = False
            End Try
            If Not m_Unloaded Then Return False
            If Not Me.Modal AndAlso Not Me.IsDisposed Then Me.Dispose()
            Return True
        End Function

        ''' <summary>VB6 Show: 1 (vbModal) waits until the form is closed; MDIChild forms go into the MDI window.</summary>
        Public Shadows Sub Show(ByVal Modal As Integer, Optional ByVal OwnerForm As Object = Nothing)
            Load6()
            If Modal = 1 Then
                If Me.Visible Then Me.Visible = False
                Me.MdiParent = Nothing
                ' Mono disables a dialog whose Load ran before it is shown; it is the one window the user may use
                Dim reativa As EventHandler = Nothing
                reativa = Sub()
                              RemoveHandler Me.EnabledChanged, reativa
                              Me.Enabled = True
                          End Sub
                AddHandler Me.EnabledChanged, reativa
                If OwnerForm IsNot Nothing AndAlso TypeOf OwnerForm Is IWin32Window Then
                    Me.ShowDialog(CType(OwnerForm, IWin32Window))
                Else
                    Me.ShowDialog()
                End If
                RemoveHandler Me.EnabledChanged, reativa
                If m_Unloaded AndAlso Not Me.IsDisposed Then Me.Dispose()
            Else
                ' A window already created as a top-level one (Show from its own Load) is not moved into the
                ' MDI window: Mono leaves the old window behind, and its paints never end once the form is disposed
                If m_MDIChild AndAlso Not Me.IsHandleCreated AndAlso Me.MdiParent Is Nothing AndAlso VB6MdiForm.Current IsNot Nothing AndAlso Not VB6MdiForm.Current.IsDisposed Then
                    Me.MdiParent = VB6MdiForm.Current
                End If
                If OwnerForm IsNot Nothing AndAlso Me.MdiParent Is Nothing AndAlso TypeOf OwnerForm Is Form Then Me.Owner = CType(OwnerForm, Form)
                MyBase.Show()
                Me.BringToFront()
            End If
        End Sub

        Public Shadows Sub Show()
            Show(0)
        End Sub

        Private m_MDIChild As Boolean
        ''' <summary>
        ''' Settable at run time in this stub, whereas VB6 fixes MDIChild at design time. Here it
        ''' only takes effect at a later non-modal Show, made before the window handle exists.
        ''' </summary>
        Public Property MDIChild() As Boolean
            Get
                Return m_MDIChild
            End Get
            Set(ByVal value As Boolean)
                m_MDIChild = value
            End Set
        End Property

        Public Property Caption() As String
            Get
                Return Me.Text
            End Get
            Set(ByVal value As String)
                Me.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Only stored: nothing in this stub opens a help topic when F1 is pressed. VB6 shows this
        ''' context of App.HelpFile.
        ''' </summary>
        Public Property HelpContextID() As Integer

        ''' <summary>
        ''' Writable at run time here, while VB6 makes a form's MaxButton read-only at run time.
        ''' </summary>
        Public Property MaxButton() As Boolean
            Get
                Return Me.MaximizeBox
            End Get
            Set(ByVal value As Boolean)
                Me.MaximizeBox = value
            End Set
        End Property

        ''' <summary>
        ''' Writable at run time here, while VB6 makes a form's MinButton read-only at run time.
        ''' </summary>
        Public Property MinButton() As Boolean
            Get
                Return Me.MinimizeBox
            End Get
            Set(ByVal value As Boolean)
                Me.MinimizeBox = value
            End Set
        End Property

        ''' <summary>
        ''' Writable at run time in this stub and applied at once to FormBorderStyle; in VB6 a
        ''' form's BorderStyle is read-only at run time.
        ''' </summary>
        Public Property BorderStyle() As VBRUN.FormBorderStyleConstants
            Get
                Return m_BorderStyle
            End Get
            Set(ByVal value As VBRUN.FormBorderStyleConstants)
                m_BorderStyle = value
                Select Case value
                    Case VBRUN.FormBorderStyleConstants.vbBSNone : Me.FormBorderStyle = FormBorderStyle.None
                    Case VBRUN.FormBorderStyleConstants.vbFixedSingle : Me.FormBorderStyle = FormBorderStyle.FixedSingle
                    Case VBRUN.FormBorderStyleConstants.vbFixedDialog : Me.FormBorderStyle = FormBorderStyle.FixedDialog
                    Case VBRUN.FormBorderStyleConstants.vbFixedToolWindow : Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
                    Case VBRUN.FormBorderStyleConstants.vbSizableToolWindow : Me.FormBorderStyle = FormBorderStyle.SizableToolWindow
                    Case Else : Me.FormBorderStyle = FormBorderStyle.Sizable
                End Select
            End Set
        End Property

        Public Property MousePointer() As VBRUN.MousePointerConstants
            Get
                Return m_MousePointer
            End Get
            Set(ByVal value As VBRUN.MousePointerConstants)
                m_MousePointer = value
                Me.Cursor = VB6Support.CursorOf(value)
                Me.UseWaitCursor = (value = VBRUN.MousePointerConstants.vbHourglass)
            End Set
        End Property

        ' Geometry in twips, as the VB6 code computes it.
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
        ''' <summary>
        ''' Always the client width in twips and read-only here. VB6's ScaleWidth can be set and
        ''' follows the form's ScaleMode.
        ''' </summary>
        Public ReadOnly Property ScaleWidth() As Single
            Get
                Return VB6Support.PixelsToTwips(Me.ClientSize.Width)
            End Get
        End Property
        ''' <summary>
        ''' Always the client height in twips and read-only here. VB6's ScaleHeight can be set and
        ''' follows the form's ScaleMode.
        ''' </summary>
        Public ReadOnly Property ScaleHeight() As Single
            Get
                Return VB6Support.PixelsToTwips(Me.ClientSize.Height)
            End Get
        End Property

        ''' <summary>A control of the form by name (searched in all containers), as VB6's Controls("name").</summary>
        Public ReadOnly Property Controls6(ByVal Name As String) As Object
            Get
                Dim found() As Control = Me.Controls.Find(Name, True)
                If found.Length > 0 Then Return found(0)
                Dim fi As FieldInfo = Me.GetType().GetField(Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase)
                If fi IsNot Nothing Then Return fi.GetValue(Me)
                Throw New ArgumentException("Control not found: " & Name)
            End Get
        End Property
    End Class

    ''' <summary>The MDI main window.</summary>
    Public Class VB6MdiForm
        Inherits VB6Form

        Friend Shared Current As VB6MdiForm

        Public Sub New()
            MyBase.New()
            Me.IsMdiContainer = True
            Current = Me
        End Sub

        ''' <summary>The active MDI child (VB6 MDIForm.ActiveForm).</summary>
        Public Shadows ReadOnly Property ActiveForm() As Form
            Get
                Return Me.ActiveMdiChild
            End Get
        End Property
    End Class

    Friend Interface IVB6ControlArray
        ReadOnly Property Count() As Integer
        Sub AddObject(ByVal item As Object)
        Sub Bind(ByVal owner As Object, ByVal name As String)
    End Interface

    ''' <summary>A VB6 control array: items are indexed by the number at the end of their names (ctl_004 is 4).</summary>
    Public Class VB6ControlArray(Of T As Class)
        Implements IVB6ControlArray, IEnumerable(Of T)

        Private ReadOnly m_Items As New SortedDictionary(Of Integer, T)
        Private m_Name As String = ""
        Private m_Owner As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal items() As T)
            For Each c As T In items
                Add(c)
            Next
        End Sub

        Private Shared Function NameOf6(ByVal c As Object) As String
            If TypeOf c Is Control Then Return CType(c, Control).Name
            If TypeOf c Is ToolStripItem Then Return CType(c, ToolStripItem).Name
            Return ""
        End Function

        Friend Shared Function IndexOfName(ByVal n As String) As Integer
            Dim p As Integer = n.LastIndexOf("_"c)
            Dim i As Integer
            If p >= 0 AndAlso Integer.TryParse(n.Substring(p + 1), i) Then Return i
            Return -1
        End Function

        Private Sub Add(ByVal c As T)
            If c Is Nothing Then Return
            Dim i As Integer = IndexOfName(NameOf6(c))
            If i < 0 Then i = If(m_Items.Count = 0, 0, m_Items.Keys.Max() + 1)
            m_Items(i) = c
        End Sub

        Private Sub AddObject(ByVal item As Object) Implements IVB6ControlArray.AddObject
            Add(CType(item, T))
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As T
            Get
                Dim c As T = Nothing
                If m_Items.TryGetValue(Index, c) Then Return c
                Throw New IndexOutOfRangeException("Control array element '" & Index & "' doesn't exist: " & m_Name)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer Implements IVB6ControlArray.Count
            Get
                Return m_Items.Count
            End Get
        End Property

        Public ReadOnly Property LBound() As Integer
            Get
                Return If(m_Items.Count = 0, 0, m_Items.Keys.Min())
            End Get
        End Property

        Public ReadOnly Property UBound() As Integer
            Get
                Return If(m_Items.Count = 0, -1, m_Items.Keys.Max())
            End Get
        End Property

        ''' <summary>Index of a control of the array.</summary>
        Public Function GetIndex(ByVal c As T) As Short
            For Each kv As KeyValuePair(Of Integer, T) In m_Items
                If kv.Value Is c Then Return CShort(kv.Key)
            Next
            Return -1
        End Function

        ''' <summary>Hooks every event of the items to the owner's method named name_Event taking the Index.</summary>
        Private Sub Bind(ByVal owner As Object, ByVal name As String) Implements IVB6ControlArray.Bind
            m_Owner = owner : m_Name = name
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
            Dim methods As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
            Dim t As Type = owner.GetType()
            While t IsNot Nothing
                For Each mi As MethodInfo In t.GetMethods(flags Or BindingFlags.DeclaredOnly)
                    If mi.Name.StartsWith(name & "_", StringComparison.OrdinalIgnoreCase) AndAlso Not methods.ContainsKey(mi.Name) Then
                        Dim ps() As ParameterInfo = mi.GetParameters()
                        If ps.Length >= 1 AndAlso ps(0).Name.Equals("Index", StringComparison.OrdinalIgnoreCase) Then methods(mi.Name) = mi
                    End If
                Next
                t = t.BaseType
            End While
            If methods.Count = 0 Then Return
            For Each kv As KeyValuePair(Of Integer, T) In m_Items
                Dim idx As Integer = kv.Key
                For Each ev As EventInfo In kv.Value.GetType().GetEvents()
                    Dim mi As MethodInfo = Nothing
                    If Not methods.TryGetValue(name & "_" & ev.Name, mi) Then Continue For
                    ' a VB6 event that shadows a .NET one of the same name: bind the most derived only
                    If ev.DeclaringType IsNot MostDerivedEventOwner(kv.Value.GetType(), ev.Name) Then Continue For
                    Dim h As New EventRelay(owner, mi, idx)
                    Dim d As [Delegate] = h.MakeDelegate(ev.EventHandlerType)
                    If d IsNot Nothing Then ev.AddEventHandler(kv.Value, d)
                Next
            Next
        End Sub

        Private Shared Function MostDerivedEventOwner(ByVal t As Type, ByVal evName As String) As Type
            While t IsNot Nothing
                If t.GetEvent(evName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.DeclaredOnly) IsNot Nothing Then Return t
                t = t.BaseType
            End While
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return m_Items.Values.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Calls a form's array_Event(Index, args...) method when an item's event is raised.</summary>
    Friend Class EventRelay
        Private ReadOnly m_Target As Object
        Private ReadOnly m_Method As MethodInfo
        Private ReadOnly m_Index As Integer

        Public Sub New(ByVal target As Object, ByVal method As MethodInfo, ByVal index As Integer)
            m_Target = target : m_Method = method : m_Index = index
        End Sub

        Public Function MakeDelegate(ByVal handlerType As Type) As [Delegate]
            Dim invoke As MethodInfo = handlerType.GetMethod("Invoke")
            Dim ps() As ParameterInfo = invoke.GetParameters()
            Dim args As New List(Of System.Linq.Expressions.ParameterExpression)
            For Each p As ParameterInfo In ps
                args.Add(System.Linq.Expressions.Expression.Parameter(p.ParameterType, p.Name))
            Next
            Dim arr As System.Linq.Expressions.Expression = System.Linq.Expressions.Expression.NewArrayInit(GetType(Object),
                args.Select(Function(a) CType(System.Linq.Expressions.Expression.Convert(a, GetType(Object)), System.Linq.Expressions.Expression)))
            Dim body As System.Linq.Expressions.Expression = System.Linq.Expressions.Expression.Call(System.Linq.Expressions.Expression.Constant(Me), GetType(EventRelay).GetMethod("Fire", BindingFlags.Instance Or BindingFlags.NonPublic), arr)
            Return System.Linq.Expressions.Expression.Lambda(handlerType, body, args).Compile()
        End Function

        Private Sub Fire(ByVal eventArgs() As Object)
            Dim ps() As ParameterInfo = m_Method.GetParameters()
            Dim callArgs(ps.Length - 1) As Object
            callArgs(0) = Convert.ChangeType(m_Index, If(ps(0).ParameterType.IsByRef, ps(0).ParameterType.GetElementType(), ps(0).ParameterType))
            ' VB6 array handlers take (Index, event args...); .NET EventHandler args (sender, e) are not passed on
            Dim extra As Integer = If(eventArgs.Length = 2 AndAlso TypeOf eventArgs(1) Is EventArgs, 0, eventArgs.Length)
            For i As Integer = 1 To ps.Length - 1
                If i - 1 < extra Then
                    Dim pt As Type = If(ps(i).ParameterType.IsByRef, ps(i).ParameterType.GetElementType(), ps(i).ParameterType)
                    callArgs(i) = If(eventArgs(i - 1) Is Nothing, Nothing, Convert.ChangeType(eventArgs(i - 1), pt))
                ElseIf ps(i).IsOptional Then
                    callArgs(i) = ps(i).DefaultValue
                End If
            Next
            m_Method.Invoke(m_Target, callArgs)
        End Sub
    End Class

End Namespace

Namespace Global.VisualBasic6_Support

    Public Module VB6Globals
        Friend ReadOnly LoadedForms As New List(Of Form)
        Private m_Initialized As Boolean

        ''' <summary>Prepares the Windows Forms application as a VB6 program expects it (visual styles, text rendering).</summary>
        Public Sub EnsureVB6LibraryInitialization()
            If m_Initialized Then Return
            m_Initialized = True
            Try
                Application.EnableVisualStyles()
                Application.SetCompatibleTextRenderingDefault(False)
            Catch ex As InvalidOperationException
                ' a window already exists: the defaults stay as they are
            End Try
        End Sub

        ''' <summary>The loaded forms (VB6 Forms collection).</summary>
        Public ReadOnly Property Forms6() As List(Of Form)
            Get
                Return New List(Of Form)(LoadedForms.Where(Function(f) Not f.IsDisposed))
            End Get
        End Property
    End Module

    ''' <summary>VB6 App object.</summary>
    Public NotInheritable Class App6
        Private Sub New()
        End Sub
        Private Shared ReadOnly Property Ver() As Version
            Get
                Dim a As System.Reflection.Assembly = If(System.Reflection.Assembly.GetEntryAssembly(), System.Reflection.Assembly.GetCallingAssembly())
                Return a.GetName().Version
            End Get
        End Property
        Public Shared ReadOnly Property Major() As Integer
            Get
                Return Ver.Major
            End Get
        End Property
        Public Shared ReadOnly Property Minor() As Integer
            Get
                Return Ver.Minor
            End Get
        End Property
        Public Shared ReadOnly Property Revision() As Integer
            Get
                Return Ver.Build
            End Get
        End Property
        Public Shared Property HelpFile() As String = ""
        ''' <summary>True when another process runs the same program (same process name, or under mono the same exe).</summary>
        Public Shared ReadOnly Property PrevInstance() As Boolean
            Get
                Dim cur As Process = Process.GetCurrentProcess()
                Dim exe As String = System.IO.Path.GetFileName(If(System.Reflection.Assembly.GetEntryAssembly()?.Location, ""))
                For Each p As Process In Process.GetProcessesByName(cur.ProcessName)
                    If p.Id = cur.Id Then Continue For
                    If cur.ProcessName <> "mono" Then Return True
                    Dim cmd As String = "/proc/" & p.Id & "/cmdline"
                    If exe <> "" AndAlso System.IO.File.Exists(cmd) AndAlso System.IO.File.ReadAllText(cmd).Contains(exe) Then Return True
                Next
                Return False
            End Get
        End Property
    End Class

    ''' <summary>VB6 Screen object.</summary>
    Public NotInheritable Class Screen6
        Private Sub New()
        End Sub
        Private Shared m_MousePointer As VBLibrary.VBRUN.MousePointerConstants
        ''' <summary>The program-wide mouse pointer (hourglass while working).</summary>
        Public Shared Property MousePointer() As VBLibrary.VBRUN.MousePointerConstants
            Get
                Return m_MousePointer
            End Get
            Set(ByVal value As VBLibrary.VBRUN.MousePointerConstants)
                m_MousePointer = value
                Cursor.Current = VBLibrary.VB6Support.CursorOf(value)
                Application.UseWaitCursor = (value = VBLibrary.VBRUN.MousePointerConstants.vbHourglass)
            End Set
        End Property
        Public Shared ReadOnly Property TwipsPerPixelX() As Single
            Get
                Return VBLibrary.VB6Support.TwipsPerPixel
            End Get
        End Property
        Public Shared ReadOnly Property TwipsPerPixelY() As Single
            Get
                Return VBLibrary.VB6Support.TwipsPerPixel
            End Get
        End Property
    End Class

End Namespace
