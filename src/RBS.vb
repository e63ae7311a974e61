' Concrete class over its base _RBS, adding only a public parameterless constructor.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class RBS
	Inherits _RBS
	Public Sub New()
	End Sub
End Class
