' Tests share the program's globals (HSIS, the open forms), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestFramework("PelmeRa.Tests.SemCaixas", "PelmeRa.Tests")>

' A message box that no test answers fails that test instead of waiting for a user.
Public Class SemCaixas
    Inherits XunitTestFramework

    Public Sub New(ByVal sink As IMessageSink)
        MyBase.New(sink)
        ' A test answers the boxes through oErr's hook; that answer serves the program's other boxes too.
        Dim padrao = CR77Lib.oErr.CRL_Caixa
        VBLibrary.VB6Methods.MsgBoxHandler = Function(p As Object, b As MsgBoxStyle, t As Object) As MsgBoxResult
                                                  If CR77Lib.oErr.CRL_Caixa IsNot padrao Then Return CR77Lib.oErr.CRL_Caixa(CStr(p), b, CStr(t))
                                                  Throw New InvalidOperationException("Caixa de mensagem não esperada: " & CStr(p))
                                              End Function
    End Sub
End Class
