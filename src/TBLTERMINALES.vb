Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLTERMINALES
    Inherits _TBLTERMINALES
	
End Class
