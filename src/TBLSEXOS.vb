Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLSEXOS
    Inherits _TBLSEXOS
	
End Class
