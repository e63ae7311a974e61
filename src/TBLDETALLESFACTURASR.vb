' Declares TBLDETALLESFACTURASR as a subclass of _TBLDETALLESFACTURAS that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESFACTURASR
    Inherits _TBLDETALLESFACTURAS

End Class
