Imports System.Data.SqlClient

Imports MyGeneration.dOOdads

Public Partial Class TBLTRASLADOSBODEGAS
    Inherits _traslados1_2000

End Class
