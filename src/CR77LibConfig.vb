' The suite's configuration library (CR77LibConfig): the common dialog its screens share.
Namespace Global.CR77LibConfig

    Public Module basConfig

        ' Common dialog (open/save file) shared by the screens.
        Public oCmdDialog As New VBLibrary.VB6CommonDialog

    End Module

End Namespace
