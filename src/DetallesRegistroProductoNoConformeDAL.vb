''' <summary>
''' Adds nothing to CapaDatos._DetallesRegistroProductoNoConforme; callers use its inherited members
''' unchanged.
''' </summary>
Public Class DetallesRegistroProductoNoConformeDAL
    Inherits CapaDatos._DetallesRegistroProductoNoConforme

End Class
