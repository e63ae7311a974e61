' Concrete class over its base _TBLBODEGAS, adding only a public parameterless constructor.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class TBLBODEGAS
	Inherits _TBLBODEGAS
	Public Sub New()
	End Sub
End Class
