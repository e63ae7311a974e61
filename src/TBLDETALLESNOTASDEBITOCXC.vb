' Declares TBLDETALLESNOTASDEBITOCXC as a subclass of _nd_cxc2_2000 that adds no members.
Imports System.Data.SqlClient


Imports MyGeneration.dOOdads

Public Class TBLDETALLESNOTASDEBITOCXC
    Inherits _nd_cxc2_2000

End Class
