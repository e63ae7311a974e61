' Declares TBLDETALLESFACTURASTMP as a subclass of _TBLDETALLESFACTURASTMP that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESFACTURASTMP
    Inherits _TBLDETALLESFACTURASTMP

End Class
