Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLVENDEDORES
    Inherits _TBLVENDEDORESN
	
End Class
