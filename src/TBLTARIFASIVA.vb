Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLTARIFASIVA
    Inherits _TBLTARIFASIVA
	
End Class
