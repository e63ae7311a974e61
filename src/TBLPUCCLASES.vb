' Subclass of _TBLPUCCLASES whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLPUCCLASES
    Inherits _TBLPUCCLASES
    Public Sub New()
        MyBase.New()
    End Sub
End Class
