''' <summary>
''' Converts a path on a mapped network drive to its UNC form by asking the Windows networking API
''' for the drive's remote name and appending the rest of the path; other paths are returned
''' unchanged.
''' </summary>
Module Pathing

    <System.Runtime.InteropServices.DllImport("mpr.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, SetLastError:=True)>
    Public Function WNetGetConnection(
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)>   ByVal localName As String,
     <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPTStr)>   ByVal remoteName As System.Text.StringBuilder,
       ByRef length As Integer) As Integer
    End Function

    Function GetUNCPath2(ByVal originalPath As String) As String
        Dim sb As New System.Text.StringBuilder(512)
        Dim size As Integer = sb.Capacity
        If originalPath.Length >= 2 AndAlso originalPath(1) = ":"c Then
            Select Case originalPath(0)
                Case "a"c To "z"c, "A"c To "Z"c
                    ' Only the "X:" prefix is passed, with size starting at the 512-character
                    ' capacity; a nonzero result, such as for a local drive, falls through to
                    ' returning the input.
                    Dim error1 As Integer = WNetGetConnection(originalPath.Substring(0, 2), sb, size)
                    If error1 = 0 Then
                        Dim networkpath As String
                        Dim subpath As String
                        Dim dInfo = New System.IO.DirectoryInfo(originalPath)
                        ' For "Z:\docs\a.txt" the root "Z:\" is stripped, leaving "docs\a.txt",
                        ' and Combine with "\\server\share" gives "\\server\share\docs\a.txt".
                        subpath = System.IO.Path.GetFullPath(originalPath).Substring(System.IO.Path.GetPathRoot(System.IO.Path.GetFullPath(originalPath)).Length)
                        networkpath = System.IO.Path.Combine(sb.ToString().Trim(), subpath)
                        Return networkpath
                    End If
            End Select
        End If
        Return originalPath
    End Function

End Module
