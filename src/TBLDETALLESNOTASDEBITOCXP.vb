' Declares TBLDETALLESNOTASDEBITOCXP as a subclass of _nd_cxp2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESNOTASDEBITOCXP
    Inherits _nd_cxp2_2000

End Class
