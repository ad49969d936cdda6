' Turns one DataRow into an array of cell values for the grid panel. Which columns are read, and
' how many, depends on a table name held in a project-wide global. Each case reads the row through
' the entries of Campos in index order from 0, so Campos must already describe the current table
' before this is called. Two cases also append a computed value: "Alquileres" adds a status code
' from comparing a row date with the server date, and "Seguimientos" adds a day count up to the
' server date. Unknown table names yield Nothing.
#Region "Imports"

Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing
Imports DevExpress.XtraEditors

#End Region

Partial Public Class GrillaPanel
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Funciones Publicas"

    ''' <summary>
    ''' Builds the value array for one row. Its length and order are set by the matching case:
    ''' element i is the value under Campos(i), plus one computed element at the end for
    ''' "Alquileres" and "Seguimientos". A missing column name in dr, or a Campos with too few
    ''' entries, raises an exception from the indexer, not a Nothing result. Nothing is returned
    ''' only when the table name matches no case.
    ''' </summary>
    Public Function CreateRow(ByVal dr As DataRow) As Object()

        ' The main screen shows the wait cursor from the first line on, for every table name,
        ' including ones that end up returning Nothing. Nothing in this method sets the cursor
        ' back.
        PantallaPrincipal.Cursor = Cursors.WaitCursor

        ' The selector is compared against the literal case texts exactly as written, accents and
        ' spacing included. So "Depósitos", "Vehículos" and "Tarjetas de Crédito" must arrive with
        ' their accented characters, or they fall through to Case Else.
        Select Case USR_VariablesGlobalesProyecto.NombreTablaGrillaPanel

            ' Six values, from Campos(0) to Campos(5).
            Case "Usuarios"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5))}

            ' Five values, from Campos(0) to Campos(4).
            Case "Localidades"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4))}

            ' Four values, from Campos(0) to Campos(3).
            Case "Tarjetas de Crédito"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3))}

            ' Eleven values, from Campos(0) to Campos(10).
            Case "Movimientos"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10))}

            ' Three values, the shortest arrays together with "Paquetes".
            Case "Bancos"
               Return New Object() _
                       {dr.Item(Campos(0)), _
                        dr.Item(Campos(1)), _
                        dr.Item(Campos(2))}

            ' Four values, the same shape as "Tarjetas de Crédito", "Sucursales" and "Vehículos
            ' Estructura".
            Case "Monedas"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3))}

            ' Nine values, from Campos(0) to Campos(8).
            Case "Contactos"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8))}

            ' Twelve values. "Clientes" below reads the same twelve positions, so the two only
            ' differ by what Campos holds for each table.
            Case "Proveedores"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11))}

            ' Twelve values, the same index range as "Proveedores".
            Case "Clientes"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11))}

            ' Four values, from Campos(0) to Campos(3).
            Case "Sucursales"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3))}

            ' Six values, from Campos(0) to Campos(5).
            Case "Depósitos"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5))}

            ' Seventeen values, from Campos(0) to Campos(16).
            Case "Articulos"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11)), _
                         dr.Item(Campos(12)), _
                         dr.Item(Campos(13)), _
                         dr.Item(Campos(14)), _
                         dr.Item(Campos(15)), _
                         dr.Item(Campos(16))}

            ' Six values, from Campos(0) to Campos(5).
            Case "Operarios"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5))}

            ' Fifteen values, from Campos(0) to Campos(14).
            Case "Entidades"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11)), _
                         dr.Item(Campos(12)), _
                         dr.Item(Campos(13)), _
                         dr.Item(Campos(14))}

            ' Returns the first nine columns plus a tenth element, a status code from comparing
            ' the date in Campos(8) with the server's current date.
            Case "Alquileres"

                Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales
                ' Starts at the Integer default of 0. If none of the three comparisons below
                ' holds, for example because the server date read changes between calls, the code
                ' stays 0.
                Dim _semaforo As Integer

                ' The value under Campos(8) goes through its text form and is then converted to
                ' Date on assignment. The column must therefore hold text that parses as a date
                ' under the current culture; DBNull or empty text makes the conversion fail.
                Dim f As Date = Format(dr.Item(Campos(8)).ToString, "Short Date")

                ' Each branch asks the server for the date again and normalises it through
                ' FORMATO_FECHA and CDate before comparing, so the comparison is against the
                ' server's date and not the local clock. That can mean up to three server reads
                ' for one row.
                If f < CDate(SIS_FuncionesGenerales.FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))) Then
                    ' Row date earlier than the server date gives 0. For example, row date 10
                    ' March and server date 12 March.
                    _semaforo = 0
                ElseIf f > CDate(SIS_FuncionesGenerales.FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))) Then
                    ' Row date later than the server date gives 3. For example, row date 15 March
                    ' and server date 12 March.
                    _semaforo = 3
                ElseIf f = CDate(SIS_FuncionesGenerales.FORMATO_FECHA(Funciones.DEVOLVER_FECHA_SERVER(False))) Then
                    ' Same day as the server date gives 2.
                    _semaforo = 2
                End If

                ' Drops the helper reference; it is not used again in this case.
                Funciones = Nothing

                ' Ten elements: the raw value of Campos(8) is returned as read, not the parsed
                ' date f, followed by the status code.
                Return New Object() _
                       {dr.Item(Campos(0)), _
                        dr.Item(Campos(1)), _
                        dr.Item(Campos(2)), _
                        dr.Item(Campos(3)), _
                        dr.Item(Campos(4)), _
                        dr.Item(Campos(5)), _
                        dr.Item(Campos(6)), _
                        dr.Item(Campos(7)), _
                        dr.Item(Campos(8)), _
                        _semaforo}

                ' Four values, from Campos(0) to Campos(3).
                Case "Vehículos Estructura"
                    Return New Object() _
                            {dr.Item(Campos(0)), _
                             dr.Item(Campos(1)), _
                             dr.Item(Campos(2)), _
                             dr.Item(Campos(3))}

            ' Six values, from Campos(0) to Campos(5).
            Case "Vehículos"
                    Return New Object() _
                            {dr.Item(Campos(0)), _
                             dr.Item(Campos(1)), _
                             dr.Item(Campos(2)), _
                             dr.Item(Campos(3)), _
                             dr.Item(Campos(4)), _
                             dr.Item(Campos(5))}

            ' Twenty-five values, from Campos(0) to Campos(24), the widest array in this method.
            Case "Presupuestos"
                        Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11)), _
                         dr.Item(Campos(12)), _
                         dr.Item(Campos(13)), _
                         dr.Item(Campos(14)), _
                         dr.Item(Campos(15)), _
                         dr.Item(Campos(16)), _
                         dr.Item(Campos(17)), _
                         dr.Item(Campos(18)), _
                         dr.Item(Campos(19)), _
                         dr.Item(Campos(20)), _
                         dr.Item(Campos(21)), _
                         dr.Item(Campos(22)), _
                         dr.Item(Campos(23)), _
                         dr.Item(Campos(24))}

            ' Thirteen values, from Campos(0) to Campos(12).
            Case "Vencimientos OT"
                        Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11)), _
                         dr.Item(Campos(12))}

            ' Twenty values, from Campos(0) to Campos(19).
            Case "Ot"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11)), _
                         dr.Item(Campos(12)), _
                         dr.Item(Campos(13)), _
                         dr.Item(Campos(14)), _
                         dr.Item(Campos(15)), _
                         dr.Item(Campos(16)), _
                         dr.Item(Campos(17)), _
                         dr.Item(Campos(18)), _
                         dr.Item(Campos(19))}

            ' Three values, from Campos(0) to Campos(2).
            Case "Paquetes"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2))}

            ' Thirteen values, the same index range as "Vencimientos OT".
            Case "Repuestos Pendientes"

                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9)), _
                         dr.Item(Campos(10)), _
                         dr.Item(Campos(11)), _
                         dr.Item(Campos(12))}

            ' Returns thirteen columns plus a fourteenth element, the number of days from the date
            ' in Campos(1) to the server's current date.
            Case "Seguimientos"

                Dim Funciones As New KRN_FuncionesGenerales.FuncionesGenerales

                ' DateDiff with DateInterval.Day counts calendar-day boundaries between the two
                ' dates. A row date of 9 March against a server date of 12 March gives 3, a future
                ' row date gives a negative number, and the same day gives 0. CDate fails if
                ' Campos(1) holds DBNull or text that is not a date.
                Dim d As Integer = CInt(DateDiff(DateInterval.Day, CDate(dr.Item(Campos(1))), Funciones.DEVOLVER_FECHA_SERVER(False)))

                ' Drops the helper reference once the day count is computed.
                Funciones = Nothing

                ' The day count goes last, after Campos(12), so it is the only element here that
                ' is not read straight from dr.
                Return New Object() _
                    {dr.Item(Campos(0)), _
                     dr.Item(Campos(1)), _
                     dr.Item(Campos(2)), _
                     dr.Item(Campos(3)), _
                     dr.Item(Campos(4)), _
                     dr.Item(Campos(5)), _
                     dr.Item(Campos(6)), _
                     dr.Item(Campos(7)), _
                     dr.Item(Campos(8)), _
                     dr.Item(Campos(9)), _
                     dr.Item(Campos(10)), _
                     dr.Item(Campos(11)), _
                     dr.Item(Campos(12)), _
                     d}

            ' Six values, from Campos(0) to Campos(5).
            Case "Recibos"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5))}

            ' Six values, the same index range as "Recibos".
            Case "OP"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5))}

            ' Five values, from Campos(0) to Campos(4).
            Case "EP"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4))}

            ' Ten values, from Campos(0) to Campos(9).
            Case "PROFORMAS"
                Return New Object() _
                        {dr.Item(Campos(0)), _
                         dr.Item(Campos(1)), _
                         dr.Item(Campos(2)), _
                         dr.Item(Campos(3)), _
                         dr.Item(Campos(4)), _
                         dr.Item(Campos(5)), _
                         dr.Item(Campos(6)), _
                         dr.Item(Campos(7)), _
                         dr.Item(Campos(8)), _
                         dr.Item(Campos(9))}

            ' Eighteen values, from Campos(0) to Campos(17).
            Case "Inspecciones"
                Return New Object() _
                       {dr.Item(Campos(0)), _
                        dr.Item(Campos(1)), _
                        dr.Item(Campos(2)), _
                        dr.Item(Campos(3)), _
                        dr.Item(Campos(4)), _
                        dr.Item(Campos(5)), _
                        dr.Item(Campos(6)), _
                        dr.Item(Campos(7)), _
                        dr.Item(Campos(8)), _
                        dr.Item(Campos(9)), _
                        dr.Item(Campos(10)), _
                        dr.Item(Campos(11)), _
                        dr.Item(Campos(12)), _
                        dr.Item(Campos(13)), _
                        dr.Item(Campos(14)), _
                        dr.Item(Campos(15)), _
                        dr.Item(Campos(16)), _
                        dr.Item(Campos(17))}

            ' Any table name not listed above, including a misspelled or differently accented one,
            ' ends here.
            Case Else

                ' Callers get Nothing rather than an empty array, so they must check for it before
                ' indexing the result. The wait cursor set above is still in place on this path.
                Return Nothing

        End Select

    End Function

#End Region

End Class
