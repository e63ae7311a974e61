' Adds nothing to CapaDatos._DetallesCotizacionesClientes; callers use its inherited members
' unchanged.
Imports Microsoft.VisualBasic

Public Class DetallesCotizacionesClientesDAL
    Inherits CapaDatos._DetallesCotizacionesClientes

#Region " Class Member Declarations "

#End Region

End Class
