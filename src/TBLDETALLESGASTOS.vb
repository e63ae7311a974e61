' Declares TBLDETALLESGASTOS as a subclass of _gastos2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESGASTOS
    Inherits _gastos2_2000

End Class
