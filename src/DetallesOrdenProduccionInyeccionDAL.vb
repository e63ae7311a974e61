' Adds nothing to CapaDatos._DetallesOrdenProduccionInyeccion; callers use its inherited members
' unchanged.
Imports MyGeneration.dOOdads

Public Class DetallesOrdenProduccionInyeccionDAL
    Inherits CapaDatos._DetallesOrdenProduccionInyeccion

#Region " Class Member Declarations "

#End Region

End Class
