' Subclass of _pgastos1_2000 whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLPGASTOS1
    Inherits _pgastos1_2000
    Public Sub New()
        MyBase.New()
    End Sub
End Class
