' Concrete class over its base _TBLBANCOS, adding only a public parameterless constructor.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class TBLBANCOS
	Inherits _TBLBANCOS
	Public Sub New()
	End Sub
End Class
