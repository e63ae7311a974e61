' Adds nothing to CapaDatos._ControlProcesoInyeccion; callers use its inherited members unchanged.
Imports Microsoft.VisualBasic

Public Class ControlProcesoInyeccionDAL
    Inherits CapaDatos._ControlProcesoInyeccion

#Region " Class Member Declarations "

#End Region

End Class
