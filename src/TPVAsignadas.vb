Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TPVAsignadas
    Inherits _TPVAsignadas
	
End Class
