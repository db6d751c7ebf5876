''' <summary>Connection for the position screen's database functions (module option 9/20).</summary>
Friend Class o77ADOFuncao
	Public Property BDConexao As ADODB.Connection
	Public Property BDClasse As Short
End Class
