' Declares TBLDETALLESREMISIONES as a subclass of _remision2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESREMISIONES
    Inherits _remision2_2000

End Class
