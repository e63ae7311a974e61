' Declares TBLDETALLESNOTASCREDITOCXC as a subclass of _nc_cxc2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESNOTASCREDITOCXC
    Inherits _nc_cxc2_2000

End Class
