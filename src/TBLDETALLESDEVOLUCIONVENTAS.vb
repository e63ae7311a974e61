' Declares TBLDETALLESDEVOLUCIONVENTAS as a subclass of _dev_fac2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESDEVOLUCIONVENTAS
    Inherits _dev_fac2_2000

End Class
