' Declares TBLDETALLESDEVOLUCIONCOMPRAS as a subclass of _dev_comp2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESDEVOLUCIONCOMPRAS
    Inherits _dev_comp2_2000

End Class
