' Strongly typed access to the program's own resources (My Project/Resources.resx), as the
' designer of My.Resources writes it: only the resources the code reads.
Namespace My.Resources
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PelmeRa.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property btnalerta() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btnalerta"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
