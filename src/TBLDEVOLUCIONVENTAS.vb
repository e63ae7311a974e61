' Declares TBLDEVOLUCIONVENTAS as a subclass of _dev_fac1_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDEVOLUCIONVENTAS
    Inherits _dev_fac1_2000

End Class
