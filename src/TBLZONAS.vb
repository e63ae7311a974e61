Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLZONAS
    Inherits _TBLZONAS
	
End Class
