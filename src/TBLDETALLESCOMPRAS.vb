' Declares TBLDETALLESCOMPRAS as a subclass of _compras2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESCOMPRAS
    Inherits _compras2_2000

End Class
