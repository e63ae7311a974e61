' Concrete class over its base _TBLCENTROSCOSTOS, adding only a public parameterless constructor.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class TBLCENTROSCOSTOS
	Inherits _TBLCENTROSCOSTOS
	Public Sub New()
	End Sub
End Class
