' Subclass of _retenciones whose only added member is a base-calling constructor.
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads


Public Class TBLRETENCIONES
    Inherits _retenciones
    Public Sub New()
        MyBase.New()
    End Sub
End Class
