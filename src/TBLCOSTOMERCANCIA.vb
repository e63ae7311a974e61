' Declares TBLCOSTOMERCANCIA as a subclass of _costo_mercancia_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLCOSTOMERCANCIA
    Inherits _costo_mercancia_2000

End Class
