' Adds nothing to CapaDatos._DetallesContactoFotoCelda; callers use its inherited members
' unchanged.
Imports Microsoft.VisualBasic

Public Class DetallesContactoFotoCeldasDAL
    Inherits CapaDatos._DetallesContactoFotoCelda

#Region " Class Member Declarations "

#End Region

End Class
