' Declares TBLDETALLESFACTURAS as a subclass of _TBLDETALLESFACTURASN that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESFACTURAS
    Inherits _TBLDETALLESFACTURASN

End Class
