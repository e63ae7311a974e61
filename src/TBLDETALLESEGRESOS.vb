' Declares TBLDETALLESEGRESOS as a subclass of _egresos2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESEGRESOS
    Inherits _egresos2_2000

End Class
