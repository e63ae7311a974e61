' Subclass of _TBLRETENCIONICA whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLRETENCIONICA
    Inherits _TBLRETENCIONICA
    Public Sub New()
        MyBase.New()
    End Sub
End Class
