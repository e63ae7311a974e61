' Adds nothing to CapaDatos._DetallesOrdenesCompras; callers use its inherited members unchanged.
Imports Microsoft.VisualBasic
Imports MyGeneration.dOOdads

Public Class DetallesOrdenesComprasDAL
    Inherits CapaDatos._DetallesOrdenesCompras

#Region " Class Member Declarations "

#End Region


End Class
