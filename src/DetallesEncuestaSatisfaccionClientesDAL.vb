' Adds nothing to CapaDatos._DetallesEncuestaSatisfaccionClientes; callers use its inherited
' members unchanged.
Imports Microsoft.VisualBasic

Public Class DetallesEncuestaSatisfaccionClientesDAL
    Inherits CapaDatos._DetallesEncuestaSatisfaccionClientes

#Region " Class Member Declarations "

#End Region

End Class
