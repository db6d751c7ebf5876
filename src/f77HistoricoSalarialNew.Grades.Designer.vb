Partial Class f77HistoricoSalarialNew
    Inherits VBLibrary.VB6Form
#Disable Warning IDE1006 ' Naming Styles
    Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
    Public WithEvents txeDataAltOriginal As VBLibrary.VB6MaskEdBox
    Public WithEvents lblDataAltOriginal As VBLibrary.VB6Label
#Enable Warning IDE1006 ' Naming Styles
End Class
