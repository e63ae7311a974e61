' Declares TBLDETALLESNOTASCREDITOCXP as a subclass of _nc_cxp2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESNOTASCREDITOCXP
    Inherits _nc_cxp2_2000

End Class
