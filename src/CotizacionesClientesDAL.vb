' Adds nothing to CapaDatos._CotizacionesClientes; callers use its inherited members unchanged.
Imports Microsoft.VisualBasic

Public Class CotizacionesClientesDAL
    Inherits CapaDatos._CotizacionesClientes

#Region " Class Member Declarations "

#End Region

End Class
