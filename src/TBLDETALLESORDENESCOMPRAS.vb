' Declares TBLDETALLESORDENESCOMPRAS as a subclass of _pedidosp2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESORDENESCOMPRAS
    Inherits _pedidosp2_2000

End Class
