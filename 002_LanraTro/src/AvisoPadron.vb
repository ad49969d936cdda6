''' <summary>
''' Notice shown, without blocking, while the Ingresos Brutos padrón is looked up for a CUIT; its
''' callers show it before the lookup and dispose it after.
''' </summary>
Public Class AvisoPadron

End Class
