''' <summary>
''' Shared state: every caller reads and writes the same three values.
''' </summary>
Module KRN_BuscarRegistro

	'Tabla sobre la cual se debe buscar
	Public TablaBuscar As String
	'Id de la fila a seleccionar de la tabla
	Public IdBuscar As String
	'Búsqueda
	Public CadenaBuscar As String

End Module
