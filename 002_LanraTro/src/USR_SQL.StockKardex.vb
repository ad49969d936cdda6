' Keeps article stock and the kardex in step with documents stored in SQL Server.
' AJUSTAR_STOCK_POR_ANULACION walks a document's items. For each item it moves EXISTENCIA_REAL by
' a signed quantity and then calls MOVIMIENTO_KARDEX. That call reloads the article into the
' shared module-level mArticulo through DEVOLUCION_DETALLE_ARTICULO and inserts a KARDEX row built
' from it, so the stock update must come first. SITUACION_ARTICULO grades the stock left against
' the reorder and minimum levels, and DEVOLUCION_PROXIMO_MOV hands out the next movement number.
' Each function opens its own connection from CadenaConexionSQLWindows and reports errors through
' PROCESAR_ERROR.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraBars
Imports System.Management
Imports iTextSharp

Partial Module USR_SQL

    ''' <summary>
    ''' Reverses the stock effect of every item on the document and writes one kardex row per item.
    ''' Returns False when an exception reaches the Catch or a stock update fails (EJECUTAR_SQL has
    ''' reported it); the items before it keep their adjustment and kardex row.
    ''' </summary>
    Function AJUSTAR_STOCK_POR_ANULACION(ByVal IdComprobante As String) As Boolean
        ' Declared outside the Try so the Catch can close the connection when the failure comes
        ' after it was opened.
        Dim oCnn As SqlConnection = Nothing
        Try
            Dim sSignoCant As String
            Dim sTipoComprobante As String
            oCnn = New SqlConnection(CadenaConexionSQLWindows)
            Dim oRs As SqlDataReader
            Dim oCmd As New SqlCommand

            oCnn.Open()
            oCmd = New SqlCommand("Select ID_CP,ID_ARTICULO,CANTIDAD from [CP ITEMS] where ID_CP=@ID_CP", oCnn)
            ' CLng throws for a non-numeric id, which lands in the Catch and returns False before
            ' any stock changes.
            oCmd.Parameters.AddWithValue("@ID_CP", CLng(IdComprobante))

            oRs = oCmd.ExecuteReader
            If oRs.HasRows Then
                Do While oRs.Read
                    Dim dStock As Double
                    ' Stock is read fresh for each item, so two items for the same article see
                    ' each other's change once the first update is saved: 10 in stock with items
                    ' of 2 and 3 removed gives reads of 10, then 8.
                    dStock = DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=" & oRs("ID_ARTICULO").ToString, "EXISTENCIA_REAL")
                    ' dLeido keeps the value as read, so only the difference dStock - dLeido is
                    ' applied to the table.
                    Dim dLeido As Double = dStock

                    'TOMO DEL COMPROBANTE PRINCIPAL EL VALOR DEL CAMPO PROVEEDOR_B(TIPO DE DOCUMENTO) 
                    'EL QUE NOS INDICARA SI ES UNA FA,(COMPRA,VENTA) O UNA ND,NC,
                    sTipoComprobante = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,PROVEEDOR_B from [VISTA CP] where ID_CP=" & CLng(IdComprobante), "PROVEEDOR_B")
                    ' These lookups depend only on the document, not on the item, so every item of
                    ' the document gets the same type, entity and reference.
                    Dim IdEntidad As String = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,ID_ENTIDAD from [VISTA CP] where ID_CP=" & CLng(IdComprobante), "ID_ENTIDAD")
                    Dim Referencia As String = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA from [VISTA CP] where ID_CP=" & CLng(IdComprobante), "REFERENCIA")
                    'DEPENDIENDO DE LA NATURALEZA DEL COMPROBANTE ES LA ACCIÓN A REALIZAR,
                    'SI SE TRATA DE UNA NOTA DE CRÉDITO SE AGREGA AL STOCK UNA NUEVA CANTIDAD
                    'SI SE TRATA DE UNA FA O ND EL STOCK SE LE QUITA UNA DETERMINADA CANTIDAD
                    If sTipoComprobante = "False" Or sTipoComprobante = "Falso" Then
                        If (Referencia.StartsWith("NC") Or Referencia.StartsWith("CI")) Then
                            dStock = dStock - CDbl(oRs("CANTIDAD").ToString)
                        Else
                            dStock = dStock + CDbl(oRs("CANTIDAD").ToString)
                        End If
                    Else
                        If (Referencia.StartsWith("NC") Or Referencia.StartsWith("CI")) Then
                            dStock = dStock + CDbl(oRs("CANTIDAD").ToString)
                        Else
                            dStock = dStock - CDbl(oRs("CANTIDAD").ToString)
                        End If
                    End If

                    ' This update must run before MOVIMIENTO_KARDEX. That call reloads the article
                    ' and derives the prior stock from the new one: stock 10, remove 3, write 7,
                    ' and the kardex row shows 7 with 10 as initial stock. The update moves the
                    ' stock by the difference, so a change another user saved after the read is kept.
                    If Not EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=EXISTENCIA_REAL+(" & FORMATO_IMPORTE(dStock - dLeido) & ") WHERE ID_ARTICULO=" & oRs("ID_ARTICULO")) Then oCnn.Close() : Return False
                    If sTipoComprobante = "False" Or sTipoComprobante = "Falso" Then
                        If (Referencia.StartsWith("NC") Or Referencia.StartsWith("CI")) Then
                            MOVIMIENTO_KARDEX(oRs("ID_ARTICULO"), CDbl(oRs("CANTIDAD").ToString), Referencia, True, "Ajuste por Anulación", True, CInt(IdComprobante), 0, "", 0, IdEntidad)
                        Else
                            MOVIMIENTO_KARDEX(oRs("ID_ARTICULO"), CDbl(oRs("CANTIDAD").ToString), Referencia, False, "Ajuste por Anulación", True, CInt(IdComprobante), 0, "", 0, IdEntidad)
                        End If
                    Else
                        If (Referencia.StartsWith("NC") Or Referencia.StartsWith("CI")) Then
                            MOVIMIENTO_KARDEX(oRs("ID_ARTICULO"), CDbl(oRs("CANTIDAD").ToString), Referencia, False, "Ajuste por Anulación", True, CInt(IdComprobante), 0, "", 0, IdEntidad)
                        Else
                            MOVIMIENTO_KARDEX(oRs("ID_ARTICULO"), CDbl(oRs("CANTIDAD").ToString), Referencia, True, "Ajuste por Anulación", True, CInt(IdComprobante), 0, "", 0, IdEntidad)
                        End If
                    End If


                Loop
            End If
            ' Also reached when the document has no items, which returns True with nothing
            ' changed.
            oCnn.Close()
            Return True
        Catch
            ' oCnn is still Nothing if the SqlConnection constructor itself failed.
            If oCnn IsNot Nothing Then oCnn.Close()
            Call PROCESAR_ERROR("AJUSTAR_STOCK_POR_ANULACION", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Grades the stock that would be left after taking Cantidad: 1 at or below the reorder point,
    ''' 2 at or below the minimum, 0 above both, and -1 when no article matches.
    ''' </summary>
    Function SITUACION_ARTICULO(ByVal IdArticulo As String, ByVal Cantidad As Double) As Integer
        Dim oCnn As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDs As DataSet = New DataSet
        Dim sSQL As String
        Dim dParam As String
        Dim dVal As Double
        Try
            sSQL = "Select ID_ARTICULO,PUNTO_PEDIDO,EXISTENCIA_MINIMA,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO=@ID_ARTICULO"
            Dim oDA As SqlDataAdapter = New SqlDataAdapter(sSQL, oCnn)
            oDA.SelectCommand.Parameters.AddWithValue("@ID_ARTICULO", CLng(IdArticulo))
            oDA.Fill(oDs)
            Dim oDt As DataTable = oDs.Tables(0)
            If oDt.Rows.Count > 0 Then
                'DEVUELVE:    1 TENER EN CUENTA, SE BAJA DEL PUNTO DE PEDIDO, HACERLO YA
                '             2 APURARSE SE VIENE BAJANDO DEL LIMITE DE EXISTENCIA MEDIO
                '             0 TRANQUILO TODAVIA NO LLEGAMOS AL LIMITE DE EXISTENCIA MEDIA NI AL PUTO DE PEDIDO
                dVal = CDbl(oDt.Rows(0)("EXISTENCIA_REAL")) - Cantidad
                ' Example: stock 20 and Cantidad 8 leave 12. With PUNTO_PEDIDO 10 and
                ' EXISTENCIA_MINIMA 15, 12 is above 10 but not above 15, so the result is 2. The
                ' reorder point is tested first, so when both limits are crossed the answer is 1.
                If dVal <= CDbl(oDt.Rows(0)("PUNTO_PEDIDO")) Then
                    Return 1
                ElseIf dVal <= CDbl(oDt.Rows(0)("EXISTENCIA_MINIMA")) Then
                    Return 2
                Else
                    Return 0
                End If
            End If
            ' Only reached when no row matched, because the found cases return inside the If. Fill
            ' opened and closed the connection by itself.
            oDt = Nothing
            oDs = Nothing
            oDA = Nothing
            oCnn.Close()
            oCnn = Nothing
            Return -1
        Catch
            Call PROCESAR_ERROR("SITUACION_ARTICULO", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Gives the NRO_MOV of the row with the highest ID_MOV plus one, so a last NRO_MOV of 41 gives
    ''' 42.
    ''' </summary>
    Function DEVOLUCION_PROXIMO_MOV() As Integer
        Dim NroMax As Integer = 0
        Dim oCnn As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDs As DataSet = New DataSet
        Try
            Dim oDA As SqlDataAdapter = New SqlDataAdapter("SELECT TOP 1 ID_MOV,NRO_MOV FROM [MOVIMIENTOS] ORDER BY ID_MOV DESC", oCnn)
            oDA.Fill(oDs)
            Dim oDt As DataTable = oDs.Tables(0)

            If oDt.Rows.Count > 0 Then
                NroMax = oDt.Rows(0)("NRO_MOV")
            Else
                ' With an empty MOVIMIENTOS table, this subtraction and the +1 below cancel, so
                ' the first number is whatever CONTROL_CLAVE returns for NRO_MOV.
                NroMax = CONTROL_CLAVE("NRO_MOV", "N") - 1
            End If
            oDt = Nothing
            oDs = Nothing
            oDA = Nothing
            oCnn.Close()
            oCnn = Nothing
            Return NroMax + 1
        Catch
            Call PROCESAR_ERROR("DEVOLUCION_PROXIMO_MOV", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Loads one article from VISTA ARTICULOS into the module-level mArticulo, which both kardex
    ''' functions read right after calling this. Returns True whenever the query runs, whether or
    ''' not the article was found, and False only after an error.
    ''' </summary>
    Function DEVOLUCION_DETALLE_ARTICULO(ByVal IdArticulo As String) As Boolean
        Dim oCnn As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDs As DataSet = New DataSet
        Dim sSQL As String
        Try
            sSQL = "Select TOP 1 * from [VISTA ARTICULOS] where ID_ARTICULO=@ID_ARTICULO ORDER BY ID_ARTICULO ASC"
            Dim oDA As SqlDataAdapter = New SqlDataAdapter(sSQL, oCnn)
            oDA.SelectCommand.Parameters.AddWithValue("@ID_ARTICULO", CLng(IdArticulo))
            oDA.Fill(oDs)
            Dim oDt As DataTable = oDs.Tables(0)
            If oDt.Rows.Count = 1 Then
                ' The description shown is the code in parentheses followed by the name, such as
                ' (A10) followed by the article name.
                mArticulo.Descripcion = "(" & oDt.Rows(0)("CODIGO").ToString & ") " & oDt.Rows(0)("ARTICULO").ToString
                mArticulo.LabelDescripcion = oDt.Rows(0)("ARTICULO").ToString
                mArticulo.Existencia = oDt.Rows(0)("EXISTENCIA_REAL")
                mArticulo.Moneda = oDt.Rows(0)("MONEDA")
                mArticulo.Pcosto = oDt.Rows(0)("PRECIO_COSTO")
                mArticulo.Precio = oDt.Rows(0)("PRECIO_VENTA")
                mArticulo.Rubro = oDt.Rows(0)("RUBRO")
                mArticulo.Piva = oDt.Rows(0)("TI")
                mArticulo.IdUnidadMedida = oDt.Rows(0)("ID_UM")
                ' An article with no kardex rows takes its current stock as initial stock;
                ' otherwise DEVOLUCION_EXISTENCIA_INICIAL supplies it.
                If CANTIDAD_REGISTROS("Select ID_ARTICULO from [KARDEX] where ID_ARTICULO=" & CLng(IdArticulo)) <= 0 Then
                    mArticulo.ExistenciaInicial = oDt.Rows(0)("EXISTENCIA_REAL")
                Else
                    mArticulo.ExistenciaInicial = DEVOLUCION_EXISTENCIA_INICIAL(IdArticulo)
                End If
                mArticulo.CostoReposicion = oDt.Rows(0)("COSTO_REPOSICION")
                mArticulo.IdArticulo = IdArticulo
            ElseIf oDt.Rows.Count > 1 Then
                'ACA ENTRA POR EL CASO DE QUE EMPAREJE P.EJ. PRINCIPAL Y DERIVADA CON EL MISMO CODIGO,
                'EN ESE CASO NO TRAE NADA DEL RUBRO PARA ESOS CASOS DEBE SELECCIONARSE DE LA VIEW SQL VISTA ARTICULOS
                Stop
            Else
                ' Not found: only Descripcion is set, and the other mArticulo fields keep what the
                ' last loaded article left there.
                mArticulo.Descripcion = "???"
            End If
            oDt = Nothing
            oDs = Nothing
            oDA = Nothing
            oCnn.Close()
            oCnn = Nothing
            Return True
        Catch
            Call PROCESAR_ERROR("DEVOLUCION_DETALLE_ARTICULO", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one KARDEX row for an article, taking description, stock, prices, category and
    ''' reposition cost from mArticulo after reloading it. Stock is read as it is now, so callers
    ''' change EXISTENCIA_REAL first. EXISTENCIA then holds the stock after the move and
    ''' EXISTENCIA_INICIAL the stock before it. Returns False after reporting any error.
    ''' </summary>
    Function MOVIMIENTO_KARDEX(ByVal IdArticulo As String, ByVal Cantidad As Double, ByVal Referencia As String, ByVal Egreso As Boolean, ByVal Comentarios As String, ByVal Anulacion As Boolean, ByVal IdComprobante As Integer, ByVal IdDeposito As Integer, ByVal Deposito As String, Optional ByVal PrecioVenta As Double = 0, Optional ByVal IdEntidad As String = "0", Optional ByVal Valorizado As Boolean = False) As Boolean

        Dim func As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim oCnn As New SqlConnection(CadenaConexionSQLWindows)
        Try
            ' Must run before any mArticulo field below is read, because all of them come from
            ' this load.
            DEVOLUCION_DETALLE_ARTICULO(IdArticulo)
            Dim sSQL As String
            Dim oDA As New SqlDataAdapter
            oDA.InsertCommand = New SqlCommand
            oDA.InsertCommand.Connection = oCnn
            Dim ExistenciaTmp As String
            oCnn.Open()
            sSQL = "INSERT INTO [KARDEX] (FECHA,ARTICULO,REFERENCIA,CANTIDAD,TIPO,EXISTENCIA,MONEDA,PRECIO,COSTO,CPP,CUC,USUARIO,COMENTARIO,RUBRO,EXISTENCIA_INICIAL,COSTO_REPOSICION,ID_ARTICULO,ID_ENTIDAD,ID_DEPOSITO,DEPOSITO_COMPLETO,VALORIZADO_B"
            sSQL = sSQL & ") values ("
            ' The date comes from the server clock through DEVOLVER_FECHA_SERVER and is written as
            ' a quoted literal by FORMATO_FECHA, not as a parameter.
            sSQL = sSQL & "'" & FORMATO_FECHA(func.DEVOLVER_FECHA_SERVER(True)) & "',"
            sSQL = sSQL & "@ARTICULO,"
            oDA.InsertCommand.Parameters.AddWithValue("@ARTICULO", If(mArticulo.Descripcion, ""))
            sSQL = sSQL & "@REFERENCIA,"
            oDA.InsertCommand.Parameters.AddWithValue("@REFERENCIA", If(Referencia, ""))
            ' Numbers go in as literals: dots are dropped and the comma becomes the SQL decimal
            ' point, so a value printed as 12,5 becomes 12.5. The same conversion is used for the
            ' numeric literals below.
            sSQL = sSQL & Replace(Replace(Cantidad.ToString, ".", ""), ",", ".") & ","
            If Egreso Then
                sSQL = sSQL & "'E',"

                ' For an egress the quantity has already left stock, so adding it back gives the
                ' stock before: 15 now after taking 5 means 20 before. ExistenciaTmp is a String,
                ' so the sum is stored as text.
                ExistenciaTmp = mArticulo.Existencia + CDbl(Cantidad)
            Else
                sSQL = sSQL & "'I',"

                ' For an income the stock before is the current stock minus the quantity: 12 now
                ' after receiving 2 means 10 before.
                ExistenciaTmp = mArticulo.Existencia - CDbl(Cantidad)
            End If
            sSQL = sSQL & Replace(Replace(mArticulo.Existencia.ToString, ".", ""), ",", ".") & ","
            sSQL = sSQL & "@MONEDA,"
            oDA.InsertCommand.Parameters.AddWithValue("@MONEDA", If(mArticulo.Moneda, ""))
            ' During an annulment ACTUALIZAR_VALORES_COSTO_VENTA_POR_ANULACION runs with the
            ' document, article and reference before the price is written. The price written is
            ' the one loaded into mArticulo at the top.
            If Anulacion Then
                Call ACTUALIZAR_VALORES_COSTO_VENTA_POR_ANULACION(IdComprobante, IdArticulo, Referencia)
                sSQL = sSQL & Replace(Replace(CStr(mArticulo.Precio), ".", ""), ",", ".") & ","
            Else
                ' A PrecioVenta of 0, the default, means the article's own price is written, so a
                ' given price of exactly 0 is replaced by it.
                If PrecioVenta = 0 Then
                    sSQL = sSQL & Replace(Replace(CStr(mArticulo.Precio), ".", ""), ",", ".") & ","
                Else
                    sSQL = sSQL & Replace(Replace(CStr(PrecioVenta), ".", ""), ",", ".") & ","
                End If
            End If
            sSQL = sSQL & Replace(Replace(CStr(mArticulo.Pcosto), ".", ""), ",", ".") & ","
            ' CPP and CUC are computed by CALCULO_CPP and CALCULO_CUC for the article and
            ' formatted by FORMATO_IMPORTE rather than by the Replace pair.
            sSQL = sSQL & FORMATO_IMPORTE(CALCULO_CPP(IdArticulo)) & ","
            sSQL = sSQL & FORMATO_IMPORTE(CALCULO_CUC(IdArticulo)) & ","
            sSQL = sSQL & "@USUARIO,"
            oDA.InsertCommand.Parameters.AddWithValue("@USUARIO", If(msUsuarioActivo, ""))
            sSQL = sSQL & "@COMENTARIO,"
            oDA.InsertCommand.Parameters.AddWithValue("@COMENTARIO", If(Comentarios, ""))
            sSQL = sSQL & "@RUBRO,"
            oDA.InsertCommand.Parameters.AddWithValue("@RUBRO", If(mArticulo.Rubro, ""))
            sSQL = sSQL & Replace(Replace(ExistenciaTmp, ".", ""), ",", ".") & ","
            ' CostoReposicion is turned into text implicitly by Replace, which Option Strict Off
            ' allows.
            sSQL = sSQL & Replace(Replace(mArticulo.CostoReposicion, ".", ""), ",", ".") & ","
            sSQL = sSQL & "@ID_ARTICULO,"
            oDA.InsertCommand.Parameters.AddWithValue("@ID_ARTICULO", CLng(mArticulo.IdArticulo))
            sSQL = sSQL & "@ID_ENTIDAD,"
            ' IdEntidad defaults to "0". CLng throws for non-numeric text, which ends in the Catch
            ' before the INSERT runs.
            oDA.InsertCommand.Parameters.AddWithValue("@ID_ENTIDAD", CLng(IdEntidad))
            ' IdDeposito is written as a literal integer; callers with no deposit pass 0 and an
            ' empty Deposito.
            sSQL = sSQL & IdDeposito & ","
            sSQL = sSQL & "@DEPOSITO,"
            oDA.InsertCommand.Parameters.AddWithValue("@DEPOSITO", If(Deposito, ""))
            ' VALORIZADO_B receives 1 or 0 from the Valorizado flag.
            If Valorizado Then
                sSQL = sSQL & "1"
            Else
                sSQL = sSQL & "0"
            End If
            sSQL = sSQL & ")"
            oDA.InsertCommand.CommandText = sSQL
            ' The single INSERT runs here. Each parameter was added right after its placeholder
            ' was appended, so names and values line up.
            oDA.InsertCommand.ExecuteNonQuery()
            oCnn.Close()
            oDA.Dispose()
            oCnn = Nothing
            func = Nothing
            Return True
        Catch
            If oCnn IsNot Nothing Then oCnn.Close()
            Call PROCESAR_ERROR("MOVIMIENTO_KARDEX", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the same kardex insert as MOVIMIENTO_KARDEX without the deposit and VALORIZADO_B
    ''' columns, so this row gives them no value. In an annulment it replaces the Referencia passed
    ''' in with the document's own REFERENCIA from CP.
    ''' </summary>
    Function MOVIMIENTO_KARDEX2(ByVal IdArticulo As String, ByVal Cantidad As Double, ByVal Referencia As String, ByVal Egreso As Boolean, ByVal Comentarios As String, ByVal Anulacion As Boolean, ByVal IdComprobante As Integer, Optional ByVal PrecioVenta As Double = 0, Optional ByVal IdEntidad As String = "0") As Boolean

        Dim func As New KRN_FuncionesGenerales.FuncionesGenerales
        Dim oCnn As New SqlConnection(CadenaConexionSQLWindows)
        Try
            DEVOLUCION_DETALLE_ARTICULO(IdArticulo)
            Dim sSQL As String
            Dim sRef As String
            Dim oDA As New SqlDataAdapter
            oDA.InsertCommand = New SqlCommand
            oDA.InsertCommand.Connection = oCnn
            Dim ExistenciaTmp As String
            oCnn.Open()
            sSQL = "INSERT INTO [KARDEX] (FECHA,ARTICULO,REFERENCIA,CANTIDAD,TIPO,EXISTENCIA,MONEDA,PRECIO,COSTO,CPP,CUC,USUARIO,COMENTARIO,RUBRO,EXISTENCIA_INICIAL,COSTO_REPOSICION,ID_ARTICULO,ID_ENTIDAD"
            sSQL = sSQL & ") values ("
            sSQL = sSQL & "'" & FORMATO_FECHA(func.DEVOLVER_FECHA_SERVER(True)) & "',"
            sSQL = sSQL & "@ARTICULO,"
            oDA.InsertCommand.Parameters.AddWithValue("@ARTICULO", If(mArticulo.Descripcion, ""))
            If Anulacion Then
                ' Referencia is overwritten here, so the annulment cost update further down also
                ' receives the reference from CP, not the caller's.
                Referencia = DEVOLUCION_PRIMARIA_SQL("Select ID_CP,REFERENCIA FROM [CP] WHERE ID_CP=" & IdComprobante, "REFERENCIA")
                sSQL = sSQL & "@REFERENCIA,"
                oDA.InsertCommand.Parameters.AddWithValue("@REFERENCIA", If(Referencia, ""))
            Else
                sSQL = sSQL & "@REFERENCIA,"
                oDA.InsertCommand.Parameters.AddWithValue("@REFERENCIA", If(Referencia, ""))
            End If
            sSQL = sSQL & Replace(Replace(Cantidad.ToString, ".", ""), ",", ".") & ","
            If Egreso Then
                sSQL = sSQL & "'E',"

                ExistenciaTmp = mArticulo.Existencia + CDbl(Cantidad)
            Else
                sSQL = sSQL & "'I',"

                ExistenciaTmp = mArticulo.Existencia - CDbl(Cantidad)
            End If
            sSQL = sSQL & Replace(Replace(mArticulo.Existencia.ToString, ".", ""), ",", ".") & ","
            sSQL = sSQL & "@MONEDA,"
            oDA.InsertCommand.Parameters.AddWithValue("@MONEDA", If(mArticulo.Moneda, ""))
            If Anulacion Then
                Call ACTUALIZAR_VALORES_COSTO_VENTA_POR_ANULACION(IdComprobante, IdArticulo, Referencia)
                sSQL = sSQL & Replace(Replace(CStr(mArticulo.Precio), ".", ""), ",", ".") & ","
            Else
                If PrecioVenta = 0 Then
                    sSQL = sSQL & Replace(Replace(CStr(mArticulo.Precio), ".", ""), ",", ".") & ","
                Else
                    sSQL = sSQL & Replace(Replace(CStr(PrecioVenta), ".", ""), ",", ".") & ","
                End If
            End If
            sSQL = sSQL & Replace(Replace(CStr(mArticulo.Pcosto), ".", ""), ",", ".") & ","
            sSQL = sSQL & FORMATO_IMPORTE(CALCULO_CPP(IdArticulo)) & ","
            sSQL = sSQL & FORMATO_IMPORTE(CALCULO_CUC(IdArticulo)) & ","
            sSQL = sSQL & "@USUARIO,"
            oDA.InsertCommand.Parameters.AddWithValue("@USUARIO", If(msUsuarioActivo, ""))
            sSQL = sSQL & "@COMENTARIO,"
            oDA.InsertCommand.Parameters.AddWithValue("@COMENTARIO", If(Comentarios, ""))
            sSQL = sSQL & "@RUBRO,"
            oDA.InsertCommand.Parameters.AddWithValue("@RUBRO", If(mArticulo.Rubro, ""))
            ' EXISTENCIA_INICIAL gets ExistenciaTmp from above, the stock before this move.
            sSQL = sSQL & Replace(Replace(ExistenciaTmp, ".", ""), ",", ".") & ","
            sSQL = sSQL & Replace(Replace(mArticulo.CostoReposicion, ".", ""), ",", ".") & ","
            sSQL = sSQL & "@ID_ARTICULO,"
            oDA.InsertCommand.Parameters.AddWithValue("@ID_ARTICULO", CLng(mArticulo.IdArticulo))
            ' No trailing comma here, because ID_ENTIDAD is the last column in this variant.
            sSQL = sSQL & "@ID_ENTIDAD"
            oDA.InsertCommand.Parameters.AddWithValue("@ID_ENTIDAD", CLng(IdEntidad))
            sSQL = sSQL & ")"
            oDA.InsertCommand.CommandText = sSQL
            oDA.InsertCommand.ExecuteNonQuery()
            oCnn.Close()
            oDA.Dispose()
            oCnn = Nothing
            func = Nothing
            Return True
        Catch
            If oCnn IsNot Nothing Then oCnn.Close()
            Call PROCESAR_ERROR("MOVIMIENTO_KARDEX2", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function


End Module
