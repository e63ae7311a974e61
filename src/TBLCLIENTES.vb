' Concrete class over its base _TBLCLIENTESN, adding only a public parameterless constructor.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class TBLCLIENTES
	Inherits _TBLCLIENTESN
	Public Sub New()
	End Sub
End Class
