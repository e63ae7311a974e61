' Lets callers create the MustInherit _cierrescaja entity; it adds only a public constructor.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public Class TBLCIERRESCAJA
	Inherits _cierrescaja
	Public Sub New()
	End Sub
End Class
