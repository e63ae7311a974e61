' Declares TBLDETALLESENTRADASESPECIALES as a subclass of _TBLDETALLESENTRADASESPECIALES that adds
' no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESENTRADASESPECIALES
    Inherits _TBLDETALLESENTRADASESPECIALES

End Class
