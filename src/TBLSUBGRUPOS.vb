Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLSUBGRUPOS
    Inherits _TBLSUBGRUPOS
	
End Class
