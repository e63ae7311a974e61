' Declares TBLDETALLESENSAMBLADOS as a subclass of _ensamble2 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESENSAMBLADOS
    Inherits _ensamble2

End Class
