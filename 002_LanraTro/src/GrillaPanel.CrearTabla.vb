' Builds the data behind a grid form and refreshes it on a timer. CreateDataTable chooses a fixed,
' typed column layout from the global table name and names each column from Campos by position. It
' then runs the global VistaSQL query and adds one row per result through CreateRow. A timer tick
' raises a shared global counter, and a key press in GridView1 sets it back to zero; when the
' counter reaches 60, the tick calls SINCRONIZAR_DATOS and then ACTUALIZA_CONTADOR_REGISTROS. The
' record label and CreateDataTable both read VistaSQL, so they depend on whatever that global
' holds when each one runs.
Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "SQL"

    ''' <summary>
    ''' Fills the caller's tblX in place and returns that same object. First it adds one typed
    ''' column per field for the current table name, then it copies every row of the VistaSQL result
    ''' into the table. Column names come from Campos strictly by position, so Campos must hold at
    ''' least as many entries as the chosen case reads. Columns are added before any Try, so an
    ''' exception from Columns.Add reaches the caller, not PROCESAR_ERROR. tblX must not already
    ''' hold these names, because adding a name twice throws.
    ''' </summary>
    Public Function CreateDataTable(ByVal tblX As DataTable) As DataTable

        'Esta funcion recibe la estructura de campos de tipos de datos y crea el DataTable correspondiente


        Dim CantidadDeCamposCargados As Integer = 0

        ' The counter starts at 0 and is raised after every add except the last, so it ends at the
        ' column count minus one, and each case reads Campos from index 0 upward with no gaps. The
        ' selector must equal one of the labels below. There is no Case Else, so an unmatched name
        ' adds no columns and the query below still runs. 'Vehículos' and 'Vehículos Estructura'
        ' are separate labels with different layouts.
        Select Case USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel

            ' Six columns: Campos(0) Integer, Campos(1) to Campos(3) String, Campos(4) and
            ' Campos(5) Boolean. Trace: the first add uses 0 and the counter becomes 1, the next
            ' uses 1, and so on; the sixth add uses 5 with no increment after it, so Campos(6) is
            ' never read.
            Case "Usuarios"
                ' Each add fixes both the name and the type of one column. Values later added
                ' through Rows.Add are stored against these types, and a value that can't be
                ' converted makes that add throw into the inner catch below.
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))

            ' Five columns: an Integer at Campos(0), then String at Campos(1) to Campos(4).
            Case "Localidades"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Four columns: an Integer, then three String at Campos(1) to Campos(3). Tarjetas de
            ' Crédito and Vehículos Estructura use the same shape.
            Case "Sucursales"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Eleven columns at Campos(0) to Campos(10): Integer, Date, five String at 2 to 6,
            ' Boolean at 7 and 8, then String at 9 and 10.
            Case "Movimientos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Four columns: Integer, two String at Campos(1) and Campos(2), and a Double at
            ' Campos(3).
            Case "Monedas"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))

            ' Same layout as Sucursales, an Integer plus three String, reading Campos(0) to
            ' Campos(3).
            Case "Tarjetas de Crédito"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Three columns, the fewest of any case along with Paquetes: an Integer at Campos(0)
            ' and String at Campos(1) and Campos(2).
            Case "Bancos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Nine columns: an Integer at Campos(0), then eight String at Campos(1) to Campos(8).
            Case "Contactos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Twelve columns: Integer at Campos(0), nine String at Campos(1) to Campos(9), an
            ' Integer at Campos(10) and a String at Campos(11). Clientes repeats this layout
            ' exactly.
            Case "Proveedores"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))


            ' Same twelve-column layout as Proveedores, with the second Integer at Campos(10)
            ' rather than near the start.
            Case "Clientes"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Six columns: Integer, four String at Campos(1) to Campos(4), and a Boolean at
            ' Campos(5).
            Case "Depósitos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))

            ' Seventeen columns: Integer, nine String at Campos(1) to Campos(9), Double at
            ' Campos(10) and Campos(11), String at Campos(12), Date at Campos(13), and three
            ' Boolean at Campos(14) to Campos(16).
            Case "Articulos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))

            ' Six columns: Integer, three String at Campos(1) to Campos(3), a Double at Campos(4)
            ' and a Boolean at Campos(5).
            Case "Operarios"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))

            ' Ten columns: Integer, String, Date at Campos(2) and Campos(3), three String at
            ' Campos(4) to Campos(6), Boolean at Campos(7), Date at Campos(8) and Integer at
            ' Campos(9).
            Case "Alquileres"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))

            ' Fifteen columns: Integer, nine String at Campos(1) to Campos(9), a Boolean at
            ' Campos(10), then four String at Campos(11) to Campos(14).
            Case "Entidades"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))


            ' Four columns, an Integer then three String, the same shape as Sucursales. This label
            ' is matched separately from 'Vehículos', which has six columns.
            Case "Vehículos Estructura"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Six columns: Integer, three String at Campos(1) to Campos(3), an Integer at
            ' Campos(4) and a String at Campos(5).
            Case "Vehículos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' The widest layout, twenty-five columns at Campos(0) to Campos(24): Integer, Boolean,
            ' Date, five String at 3 to 7, Double at 8, Boolean at 9 and 10, four String at 11 to
            ' 14, Double at 15, String at 16 and 17, Date at 18, Boolean at 19 and 20, String at
            ' 21, Integer at 22 and 23, and Double at 24.
            Case "Presupuestos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))

            ' Thirteen columns: Integer, Date at Campos(1) and Campos(2), six String at 3 to 8,
            ' Double at 9, then three String at 10 to 12.
            Case "Vencimientos OT"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Twenty columns at Campos(0) to Campos(19): Integer, Boolean at 1 and 2, Date at 3,
            ' seven String at 4 to 10, Double at 11, Boolean at 12, three String at 13 to 15, Date
            ' at 16 and 17, and Double at 18 and 19.
            Case "Ot"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))

            ' Thirteen columns: four Integer at Campos(0) to Campos(3), then nine String at
            ' Campos(4) to Campos(12).
            Case "Repuestos Pendientes"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))


            '--------------------------------------------------------------------------------
            Case "Seguimientos"
                ' Thirteen columns from Campos(0) to Campos(12): Integer, Date, four String at 2
                ' to 5, Boolean at 6, String at 7, Integer at 8, Boolean at 9, Integer at 10, and
                ' String at 11 and 12.
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                ' The counter is not raised after Campos(12). This fourteenth column takes the
                ' literal name DIAS instead of a Campos entry, so it sits at ordinal 13 and
                ' Campos(13) is never read. If an earlier Campos entry already named a column
                ' DIAS, this add would throw.
                tblX.Columns.Add("DIAS", GetType(Integer))


            ' Three columns: Integer, String, and a Boolean at Campos(2).
            Case "Paquetes"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))

            ' Six columns: Integer, Boolean, Date, two String at Campos(3) and Campos(4), and a
            ' Double at Campos(5). OP uses the same layout.
            Case "Recibos"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))

            ' Same six-column layout as Recibos, reading Campos(0) to Campos(5).
            Case "OP"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Double))

            ' Five columns: Integer, String, Integer at Campos(2) and Campos(3), and a Boolean at
            ' Campos(4).
            Case "EP"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Boolean))

            ' Ten columns: Integer at Campos(0) and Campos(1), Date at Campos(2) and Campos(3),
            ' then six String at Campos(4) to Campos(9).
            Case "PROFORMAS"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

            ' Eighteen columns: Integer at Campos(0) and Campos(1), Date at Campos(2) and
            ' Campos(3), eleven String at 4 to 14, Integer at 15 and 16, and String at 17.
            Case "Inspecciones"
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Date))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(Integer))
                CantidadDeCamposCargados += 1
                tblX.Columns.Add(Campos(CantidadDeCamposCargados), GetType(String))

        End Select




        ' The same VistaSQL text is later passed to DEVOLVER_CANTIDAD_REGISTROS for the record
        ' label. These four objects are created outside the Try, so an exception here reaches the
        ' caller instead of PROCESAR_ERROR. One example is a malformed connection string rejected
        ' by the SqlConnection constructor.
        Dim ConsultaSQL As String = USR_VariablesGlobalesProyecto.VistaSQL
        Dim connection As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        ' The adapter only stores the query and the connection at this point; nothing reaches the
        ' server until Open and Fill below.
        Dim adapter As New SqlClient.SqlDataAdapter(ConsultaSQL, connection)
        ' Fill names its result table 'consulta', and the copy loop looks the table up by that
        ' same string, so the two must stay equal.
        Dim ds As New DataSet("consulta")
        Try
            ' A failed open is reported through PROCESAR_ERROR, the state check below skips the
            ' fill, and the caller gets tblX with its columns and no rows.
            Try
                connection.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            If connection.State = ConnectionState.Open Then
                Try
                    ' Fill creates the table 'consulta' inside ds and loads every result row into
                    ' it. The connection was already open when Fill ran, so Fill leaves it open,
                    ' which is why it is closed explicitly on the next line.
                    adapter.Fill(ds, "consulta")
                    ' Closing before the copy loop frees the connection while rows are copied in
                    ' memory. The loop then calls CreateRow once per source row, in query order,
                    ' and adds its result to tblX. With a three-row result, CreateRow runs for
                    ' indices 0, 1 and 2; an empty result adds nothing.
                    connection.Close()

                    'Recorre ds y
                    'agrega las lines a tblx
                    'antes de agregar las lineas creo el contenido de cada linea
                    For i As Integer = 0 To ds.Tables("consulta").Rows.Count - 1
                        '  tblx.Rows.Add( un datarow entero )
                        tblX.Rows.Add(CreateRow(ds.Tables("consulta").Rows(i)))
                    Next

                Catch ex As Exception
                    ' Any exception from Fill, CreateRow or Rows.Add ends the copy here. Rows
                    ' already added stay in tblX, so the caller can receive a partial table. If
                    ' Fill threw, the Close above never ran and the connection stays open until
                    ' the Dispose calls below.
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ' Runs whether or not the inner blocks succeeded, because they catch their own
            ' exceptions. Disposing the SqlConnection also closes it if it is still open.
            ds.Dispose()
            adapter.Dispose()
            connection.Dispose()

        Catch
            ' Only code outside the two inner Try blocks can land here, namely the state check and
            ' the Dispose calls. With no exception variable, the message comes from
            ' Err.Description, and Err.Clear resets Err afterwards.
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        ' Returned in every handled case, so on failure the caller still gets the columns with
        ' zero or some rows. This return value alone cannot tell a failed query from an empty one.
        Return tblX

    End Function

#End Region

    ''' <summary>
    ''' Each key released in the grid sets back the count that TimerSU_Tick compares with 60, so
    ''' steady typing keeps the periodic refresh from firing.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        USR_VariablesGlobalesProyecto.SegundosTranscurridosSU = 0
    End Sub

    ''' <summary>
    ''' Sets lblRegistros from the grid state. Zero or one row is described from GridView1.RowCount
    ''' directly; two or more show what DEVOLVER_CANTIDAD_REGISTROS returns for the current
    ''' VistaSQL, not the grid's own count.
    ''' </summary>
    Sub ACTUALIZA_CONTADOR_REGISTROS()
        ' A RowCount of 0, or any lower value, gives the no-results text.
        If GridView1.RowCount <= 0 Then
            Me.lblRegistros.Text = "(Sin Resultados)"
        Else

            If GridView1.RowCount = 1 Then
                Me.lblRegistros.Text = "(1 Registro)"
            Else

                Dim miFunciones As New KRN_FuncionesGenerales.FuncionesGenerales()

                ' Example: with RowCount 5 the grid count itself is not printed; if the function
                ' returns 5, the label reads '(5 Registros)'.
                Me.lblRegistros.Text = "(" & miFunciones.DEVOLVER_CANTIDAD_REGISTROS(USR_VariablesGlobalesProyecto.VistaSQL) & " Registros)"

                miFunciones = Nothing

            End If
        End If


    End Sub


    ''' <summary>
    ''' Sincroniza los datos en el GridPanel
    ''' </summary>
    ''' <remarks></remarks>
    Sub SINCRONIZAR_DATOS()
        ' Always passes False, so only the ready-state branch runs: the cursor is restored, Panel2
        ' is enabled again and the update time is stamped.
        SINCRONIZANDO_DATOS(False)
    End Sub

    ''' <summary>
    ''' Switches the form between a busy state and a ready state. True sets the wait cursor on
    ''' PantallaPrincipal and disables Panel2; False undoes both and rewrites ULT_ACTUALIZACION.
    ''' After a True call, Panel2 stays disabled until a later False call.
    ''' </summary>
    Sub SINCRONIZANDO_DATOS(ByVal Sincroniza As Boolean)

        ' Created on every call, although only the False branch uses it.
        Dim MiFuncionGraleWin As New KRN_FuncionesGenerales.FuncionesGenerales()


        If Sincroniza = True Then
            ' The cursor is set on PantallaPrincipal, not on this form.
            PantallaPrincipal.Cursor = Cursors.WaitCursor
            Panel2.Enabled = False

        Else

            PantallaPrincipal.Cursor = Cursors.Default
            Panel2.Enabled = True
            ' The time shown comes from DEVOLVER_FECHA_SERVER, called with True, and not from the
            ' local clock; the label reads 'Ult.Act: ' followed by that returned value.
            ULT_ACTUALIZACION.Text = "Ult.Act: " & MiFuncionGraleWin.DEVOLVER_FECHA_SERVER(True)

        End If

        MiFuncionGraleWin = Nothing

    End Sub

    ''' <summary>
    ''' Drives the periodic refresh. SegundosTranscurridosSU counts ticks, and it matches seconds
    ''' only if TimerSU fires once per second. The counter is a shared global, so GridView1_KeyUp
    ''' and any other code that writes it change when the refresh happens.
    ''' </summary>
    Private Sub TimerSU_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSU.Tick

        ' Raised on every tick before any check, even on ticks where the refresh is skipped.
        USR_VariablesGlobalesProyecto.SegundosTranscurridosSU = USR_VariablesGlobalesProyecto.SegundosTranscurridosSU + 1

        ' A zero Interval skips the refresh, although the counter above has already been raised.
        If TimerSU.Interval <> 0 Then
            ' Using >= instead of = still fires if the counter was pushed past 60 elsewhere.
            ' Trace: starting from 0, ticks 1 to 59 do nothing, and tick 60 refreshes and resets.
            ' A key press at tick 30 puts the counter back to 0, so the refresh comes 60 ticks
            ' after that key press.
            If USR_VariablesGlobalesProyecto.SegundosTranscurridosSU >= 60 Then
                ' The ready-state reset runs before the label update, so ULT_ACTUALIZACION is
                ' stamped before lblRegistros is recomputed.
                SINCRONIZAR_DATOS()
                ACTUALIZA_CONTADOR_REGISTROS()
                ' Reset only after both calls, so the next refresh needs another 60 ticks.
                USR_VariablesGlobalesProyecto.SegundosTranscurridosSU = 0
            End If
        End If

    End Sub

End Class
