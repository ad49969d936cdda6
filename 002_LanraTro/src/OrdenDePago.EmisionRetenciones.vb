Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Prints up to two retention certificates for retention NroRet: the gross-income one when
    ''' KRN_PadronWeb.RetieneIB is "P", and the income-tax one when KRN_Ganancias.RetieneGanancias
    ''' is "S". Before the income-tax report, OPRGITEM is filled with the detail rows for the
    ''' current user.
    ''' </summary>
    Private Sub EMITIR_RETENCION(ByVal NroRet As Integer)
        Me.Cursor = Cursors.WaitCursor
        If KRN_PadronWeb.RetieneIB = "P" Then
            With Reportes
                .RPT_Name = PathRPT & "Retencion.rpt"
                ' Company name, CUIT and address go to the report as "&"-separated NAME=value
                ' pairs. The SQL filter limits the report to the row with this retention number.
                .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & _
                                  "CUIT=" & msCuitEmpresa & "&" & _
                                  "DOMICILIO=" & msDomicilioEmpresa
                .RPT_FiltroSQL = "{VISTA_RETENCIONES_EMITIDAS.NRO}=" & NroRet
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1
                .ShowDialog()
                .Dispose()
            End With
        End If

        If KRN_Ganancias.RetieneGanancias = "S" Then
            ' OPRGITEM rows are keyed by the active user's ID_USUARIO, so each user works on a
            ' separate set of detail rows.
            Dim IDUSUARIO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)

            ' Clears this user's rows first, so the detail starts empty and earlier runs add no
            ' duplicates.
            If Not USR_SQL.EJECUTAR_SQL("Delete from [OPRGITEM] where ID_USUARIO=" & IDUSUARIO) Then
                Stop
            End If

            Dim iIni, iFin As Integer
            ' In add-new mode iIni is 2, so the loop below leaves out the last grid row. With 5
            ' rows it visits indices 0 to 3; otherwise it visits 0 to 4.
            If mbAddNewFlag Then
                iIni = 2
            Else
                iIni = 1
            End If

            For iFin = 0 To GridViewSaldos.RowCount - iIni
                Dim SQL1, xNRet As String
                ' Looks for an income-tax retention already linked to this row's CONTROL
                ' reference. The selected entity may appear as either ID_ENTIDAD or ID_PROVEEDOR.
                SQL1 = "Select * from [VISTA_RET_GAN-CP] where (ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " or ID_PROVEEDOR=" & GridLookUpEditENTIDADES.EditValue & ") AND REFERENCIA='" & TextoSQL(GridViewSaldos.GetDataRow(iFin).Item("CONTROL")) & "'"
                xNRet = USR_SQL.DEVOLUCION_PRIMARIA_SQL(SQL1, "ID_CP")
                ' "..." is treated as no linked retention. Any other value is used below as an
                ' ID_CP key.
                If xNRet = "..." Then
                    ' Inserts only when [RET GANANCIAS] has no row for this OP with zero rate,
                    ' zero retention and the same base. The base is SALDO / 1.21, so a balance of
                    ' 1210 gives 1000.
                    If USR_SQL.CANTIDAD_REGISTROS("Select NRO, IMP_BASE, IMP_RETENC,ALICUOTA from [RET GANANCIAS] where NRO=" & CInt(txtNroOP.Text) & " and ALICUOTA=0 AND IMP_RETENC=0 AND IMP_BASE=" & FORMATO_IMPORTE(CDbl(GridViewSaldos.GetDataRow(iFin).Item("SALDO")) / 1.21)) <= 0 Then
                        Dim Qry As String
                        Qry = ""
                        Try
                            ' The reference is built from "OP-X-", the talonario number and the
                            ' trimmed OP number. GRAVADO is the absolute value of the derived
                            ' base, so a negative balance still stores a positive amount.
                            Qry = "insert into [OPRGITEM] (NRO,ID_USUARIO,REFERENCIA,FECHA,GRAVADO) values (" & CInt(txtNroOP.Text) & "," & IDUSUARIO & ",'" & _
                                                            "OP-X-" & txtNroTalonario.Text & txtNroOP.Text.Trim & "','" & _
                                                            txtFecha.Text & "'," & _
                                                            FORMATO_IMPORTE(Math.Abs(CDbl(GridViewSaldos.GetDataRow(iFin).Item("SALDO") / 1.21))) & ")"
                            If Not USR_SQL.EJECUTAR_SQL(Qry) Then
                                Stop
                            End If
                        Catch ex As Exception
                            Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
                        End Try
                    End If
                Else
                    Dim REFER As String
                    REFER = USR_SQL.DEVOLUCION_PRIMARIA("VISTA RETENCION GANANCIAS EMITIDAS", "NRO", "COMPROBANTES", xNRet, False)
                    ' In add-new mode, rows already tied to a retention add no detail line.
                    If mbAddNewFlag Then
                        Continue For
                    Else
                        If USR_SQL.CANTIDAD_REGISTROS(SQL1) < 1 Then
                            Try
                                Dim Qry As String
                                Qry = ""
                                ' Date, reference and taxable amount are read from the CP row
                                ' whose ID_CP came from the lookup above.
                                Qry = "insert into [OPRGITEM] (NRO,ID_USUARIO,REFERENCIA,FECHA,GRAVADO) values (" & CInt(txtNroOP.Text) & "," & IDUSUARIO & ",'" & _
                                                                TextoSQL(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "REFERENCIA", xNRet, False)) & "','" & _
                                                                FORMATO_FECHA(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "FECHA", xNRet, False)) & "'," & _
                                                                FORMATO_IMPORTE(Math.Abs(CDbl(USR_SQL.DEVOLUCION_PRIMARIA("CP", "ID_CP", "GRAVADO", xNRet, False)))) & ")"
                                If Not USR_SQL.EJECUTAR_SQL(Qry) Then
                                    Stop
                                End If
                            Catch ex As Exception
                                GridViewSaldos.EndDataUpdate()
                                Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
                            End Try
                        End If
                    End If

                End If

            Next

            ' Only the add-new path builds the list of affected documents.
            If mbAddNewFlag Then
                GENERAR_COMPROBANTES_AFECTADOS()
            End If
            ' Deletes this user's OPRGITEM rows again. It then refills them from the COMPROBANTES
            ' list of the emitted retention, so the report prints that list.
            COMPONER_DETALLE_RETENCIONES()

            With Reportes
                .RPT_Name = PathRPT & "RetencionGan.rpt"
                .RPT_Parametros = "EMPRESA=" & msEmpresa & "&" & _
                                  "CUIT=" & msCuitEmpresa & "&" & _
                                  "DOMICILIO=" & msDomicilioEmpresa
                .RPT_FiltroSQL = "{VISTA_RETENCION_GANANCIAS_EMITIDAS.NRO}=" & NroRet
                .RPT_ModoImpresion = ModoDeImpresion.Dialogo
                .RPT_CopiasImpresion = 1
                .ShowDialog()
                .Dispose()
            End With
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Joins the CONTROL values of the saldo rows that no nonzero retention already covers,
    ''' separated by " / ". It returns an empty string outside add-new mode.
    ''' </summary>
    Private Function GENERAR_COMPROBANTES_AFECTADOS() As String
        Dim COMPROBANTES As String = ""
        Dim IDUSUARIO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
        If mbAddNewFlag Then
            Dim iFor As Integer
            ' The loop count comes from tblSaldos, but each row is read through
            ' GridViewSaldos.GetDataRow at the same index.
            For iFor = 0 To tblSaldos.Rows.Count - 1
                If APLICO_RETENCION(GridViewSaldos.GetDataRow(iFor).Item("CONTROL")) = False Then
                    COMPROBANTES = COMPROBANTES & GridViewSaldos.GetDataRow(iFor).Item("CONTROL") & " / "
                End If
            Next
        End If

        ' Drops the trailing " / " separator. For example, "A / B / " becomes "A / B". Strings
        ' shorter than three characters are returned unchanged.
        If Len(COMPROBANTES) >= 3 Then _
            COMPROBANTES = COMPROBANTES.Substring(0, Len(COMPROBANTES) - 3)
        Return COMPROBANTES
    End Function

    ''' <summary>
    ''' Returns True when some emitted income-tax retention for the selected entity has a nonzero
    ''' IMP_RETENC and lists Ref in its COMPROBANTES. The match is exact against the " / "-split
    ''' entries, so "FC-2" matches "FC-1 / FC-2" but not "FC-22".
    ''' </summary>
    Public Function APLICO_RETENCION(ByVal Ref As String) As Boolean
        Try
            Dim ConexionSQL As SqlClient.SqlConnection
            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            Dim ComandoSQL As SqlClient.SqlCommand
            ComandoSQL = New SqlClient.SqlCommand
            Dim recor As SqlClient.SqlDataReader
            Dim Encontro As Boolean = False

            ConexionSQL.Open()
            ComandoSQL = New SqlClient.SqlCommand("Select ID_ENTIDAD,IMP_RETENC,COMPROBANTES from [VISTA RETENCION GANANCIAS EMITIDAS] WHERE IMP_RETENC <> 0 AND ID_ENTIDAD=@ID_ENTIDAD", ConexionSQL)
            ComandoSQL.Parameters.AddWithValue("@ID_ENTIDAD", GridLookUpEditENTIDADES.EditValue)
            recor = ComandoSQL.ExecuteReader

            While recor.Read
                ' Stops at the first match. If no row matches, the result stays False.
                If Array.IndexOf(Split(recor("COMPROBANTES").ToString, " / "), Ref) >= 0 Then
                    Encontro = True
                    Exit While
                End If
            End While

            ConexionSQL.Close()
            Return Encontro

        Catch
            ' On any error the failure is reported through PROCESAR_ERROR and the result is False,
            ' so callers treat the document as not yet retained.
            PROCESAR_ERROR("APLICO_RETENCION", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds this user's OPRGITEM rows from the COMPROBANTES list stored on the emitted
    ''' retention whose NRO equals the number in txtNroOP. The list gets one row per entry.
    ''' </summary>
    Private Sub COMPONER_DETALLE_RETENCIONES()
        Dim COMPROBANTES As String
        Dim IDUSUARIO As String = USR_SQL.DEVOLUCION_PRIMARIA("USUARIOS", "ALIAS", "ID_USUARIO", USR_VariablesGlobalesProyecto.msUsuarioActivo, True)
        If Not USR_SQL.EJECUTAR_SQL("Delete from [OPRGITEM] where ID_USUARIO=" & IDUSUARIO) Then
            Stop
        End If

        COMPROBANTES = USR_SQL.DEVOLUCION_PRIMARIA("VISTA RETENCION GANANCIAS EMITIDAS", "NRO", "COMPROBANTES", CInt(txtNroOP.Text), False)
        Dim Contador As Integer

        Dim Lista As String() = Split(COMPROBANTES, " / ")
        For Contador = 0 To Lista.Length - 1
            Try
                Dim Qry As String
                Dim FECHA, GRAVADO As String
                ' Entries starting with "OP-" or "ANP-" take their date from FECHA_OP in
                ' NombreTabla. Their base is the VISTA OP-SALDOS balance divided by 1.21.
                If Lista(Contador).StartsWith("OP-") Or Lista(Contador).StartsWith("ANP-") Then
                    FECHA = FORMATO_FECHA(USR_SQL.DEVOLUCION_PRIMARIA(NombreTabla, "REFERENCIA", "FECHA_OP", Lista(Contador), True))
                    GRAVADO = FORMATO_IMPORTE(Math.Abs(USR_SQL.DEVOLUCION_PRIMARIA("VISTA OP-SALDOS", "CONTROL", "SALDO", Lista(Contador), True) / 1.21))
                Else
                    ' Other entries are looked up in CP by reference, limited to the selected
                    ' entity, for both FECHA and GRAVADO.
                    FECHA = FORMATO_FECHA( _
                            USR_SQL.DEVOLUCION_PRIMARIA_SQL( _
                                "Select ID_ENTIDAD, FECHA, REFERENCIA FROM [CP] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA='" & TextoSQL(Lista(Contador)) & "'", "FECHA"))
                    GRAVADO = FORMATO_IMPORTE(Math.Abs(CDbl( _
                            USR_SQL.DEVOLUCION_PRIMARIA_SQL( _
                                "Select ID_ENTIDAD, GRAVADO, REFERENCIA FROM [CP] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA='" & TextoSQL(Lista(Contador)) & "'", "GRAVADO"))))
                End If
                Qry = "insert into [OPRGITEM] (NRO,ID_USUARIO,REFERENCIA,FECHA,GRAVADO) values (" & CInt(txtNroOP.Text) & "," & _
                                                IDUSUARIO & ",'" & _
                                                  TextoSQL(Lista(Contador)) & "','" & _
                                                 FECHA & "'," & _
                                                 GRAVADO & ")"
                If Not USR_SQL.EJECUTAR_SQL(Qry) Then
                    Stop
                End If
            Catch ex As Exception
                ' Ends the grid's pending data update before rethrowing, so a failed insert leaves
                ' the grid out of update mode.
                GridViewSaldos.EndDataUpdate()
                Throw New Exception("AgregarItemSaldo Insert error: " & ex.ToString)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Devuelve la suma de las bases imponibles de los comprobantes (saldo de los comprobantes / 1.21)
    ''' </summary>
    Public Function DEVOLVER_GRAVADO_OP2(ByVal NroOP As Integer) As Double
        ' Walks the OP's saldo rows in ID_RS order and adds each row's taxable base to the total.
        ' It returns -1 on any error.
        Try
            Dim ConexionSQL As SqlClient.SqlConnection
            Dim ComandoSQL As SqlClient.SqlCommand
            Dim recor As SqlClient.SqlDataReader
            Dim Gravado As Double = 0.0

            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            ComandoSQL = New SqlClient.SqlCommand
            ConexionSQL.Open()

            ComandoSQL = New SqlClient.SqlCommand("Select ID_RS,NRO_OP,REFERENCIA,SALDO from [VISTA OP-SALDOS] where NRO_OP=" & NroOP & " order by ID_RS", ConexionSQL)
            recor = ComandoSQL.ExecuteReader

            While recor.Read

                ' Rows already linked to an income-tax retention only show their reference in a
                ' message box and add nothing to the total.
                If USR_SQL.CANTIDAD_REGISTROS("Select * from [VISTA_RET_GAN-CP] where (ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " or ID_PROVEEDOR=" & GridLookUpEditENTIDADES.EditValue & ") AND REFERENCIA='" & TextoSQL(recor("REFERENCIA")) & "'") > 0 Then
                    MsgBox(recor("REFERENCIA").ToString)
                ElseIf recor("REFERENCIA").ToString & "$" = "$" Then
                    Gravado += Math.Round(recor("SALDO") / 1.21, 2)
                ElseIf recor("REFERENCIA").ToString.StartsWith("ANP-") Then
                    ' "ANP-" rows add SALDO / 1.21 without rounding.
                    Gravado += CDbl(recor("SALDO")) / 1.21
                Else
                    ' All other rows add the GRAVADO stored in CP for the selected entity and this
                    ' reference.
                    Gravado += USR_SQL.DEVOLUCION_PRIMARIA_SQL( _
                    "Select ID_CP,ID_ENTIDAD,REFERENCIA,GRAVADO from [CP] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA='" & TextoSQL(recor("REFERENCIA")) & "'", "GRAVADO")
                End If
            End While

            ConexionSQL.Close()
            Return Gravado
        Catch
            PROCESAR_ERROR("DEVOLVER_GRAVADO_OP2", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Adds up the absolute taxable amounts of the COMPROBANTES entries on the emitted retention.
    ''' The retention is found by the number in txtNroOP.
    ''' </summary>
    Public Function DEVOLVER_GRAVADO_OP3(ByVal NroOP As Integer) As Double
        Dim Contador As Integer

        Dim COMP As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA RETENCION GANANCIAS EMITIDAS", "NRO", "COMPROBANTES", CInt(txtNroOP.Text), False)
        Dim Lista As String() = Split(COMP, " / ")

        Dim Importe As String

        DEVOLVER_GRAVADO_OP3 = 0
        ' Contador is still 0 at this point, so only the first entry is compared with "..."; when
        ' it matches, the result is 0.
        If Lista(Contador).ToString = "..." Then Return 0

        For Contador = 0 To Lista.Length - 1
            Try
                If Lista(Contador).StartsWith("OP-") Or Lista(Contador).StartsWith("ANP-") Then
                    ' OP and ANP entries use their VISTA OP-SALDOS balance divided by 1.21. Other
                    ' entries use GRAVADO from CP.
                    Importe = FORMATO_IMPORTE(Math.Abs(USR_SQL.DEVOLUCION_PRIMARIA("VISTA OP-SALDOS", "CONTROL", "SALDO", Lista(Contador), True) / 1.21))
                Else
                    Importe = FORMATO_IMPORTE(Math.Abs(CDbl(USR_SQL.DEVOLUCION_PRIMARIA("CP", "REFERENCIA", "GRAVADO", Lista(Contador), True))))
                End If
                ' The formatted amount is parsed with the invariant culture, so it is read in the
                ' same text form that goes into the SQL statements.
                DEVOLVER_GRAVADO_OP3 = DEVOLVER_GRAVADO_OP3 + Double.Parse(Importe, System.Globalization.CultureInfo.InvariantCulture)
            Catch ex As Exception
                PROCESAR_ERROR("DEVOLVER_GRAVADO_OP3", Err.Number, Err.Description, True, False)
                Err.Clear()
                ' Any failure on an entry stops the sum and returns -1.
                Return -1
            End Try
        Next

        Return DEVOLVER_GRAVADO_OP3
    End Function

    ''' <summary>
    ''' Works like DEVOLVER_GRAVADO_OP2. Here, though, non-empty references already covered by a
    ''' retention count as zero instead of showing a message.
    ''' </summary>
    Public Function DEVOLVER_GRAVADO_OP4(ByVal NroOP As Integer) As Double
        Try
            Dim ConexionSQL As SqlClient.SqlConnection
            Dim ComandoSQL As SqlClient.SqlCommand
            Dim recor As SqlClient.SqlDataReader
            Dim Gravado As Double = 0.0

            Dim Gravado2 As Double

            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            ComandoSQL = New SqlClient.SqlCommand
            ConexionSQL.Open()

            ComandoSQL = New SqlClient.SqlCommand("Select ID_RS,NRO_OP,REFERENCIA,SALDO from [VISTA OP-SALDOS] where NRO_OP=" & NroOP & " order by ID_RS", ConexionSQL)
            recor = ComandoSQL.ExecuteReader
            ' Temporal is a form-level field. It is rebuilt here as a per-row breakdown of
            ' reference, balance and derived base, then shown in a message box.
            Temporal = ""

            While recor.Read
                Gravado2 = 0.0

                If recor("REFERENCIA").ToString & "$" = "$" Then
                    ' With an empty reference the base is the rounded balance over 1.21.
                    ' APLICO_RETENCION is not consulted for these rows.
                    Gravado2 = Math.Round(recor("SALDO") / 1.21, 2)
                Else
                    If recor("REFERENCIA").ToString.StartsWith("ANP-") Then
                        Gravado2 = CDbl(recor("SALDO")) / 1.21
                    Else
                        Gravado2 = USR_SQL.DEVOLUCION_PRIMARIA_SQL( _
                        "Select ID_CP,ID_ENTIDAD,REFERENCIA,GRAVADO from [CP] where ID_ENTIDAD=" & GridLookUpEditENTIDADES.EditValue & " AND REFERENCIA='" & TextoSQL(recor("REFERENCIA")) & "'", "GRAVADO")
                    End If
                    ' Non-empty references that an emitted retention already lists add nothing.
                    ' This applies whatever base was computed above.
                    If APLICO_RETENCION(recor("REFERENCIA")) Then
                        Gravado2 = 0.0
                    End If
                End If

                Gravado = Gravado + Gravado2
                ' Each line records the amount the row added to the total, which is zero when it
                ' was excluded.
                Temporal = Temporal & recor("REFERENCIA").ToString & " saldo: " & CDbl(recor("SALDO")) & " gravado: " & Gravado2 & vbCrLf
            End While

            ConexionSQL.Close()
            MsgBox(Temporal)
            Return Gravado
        Catch
            PROCESAR_ERROR("DEVOLVER_GRAVADO_OP4", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' In add-new mode, inserts one fixed value line into [OP-VALORES] for the current OP. The line
    ''' has type 13, a fixed description, quantity and amount 1246.12, currency 1, rate 1, ID_BC 14
    ''' and the date from txtFecha.
    ''' </summary>
    Private Sub GENERO_RETENCION_EN_VALORES_GANANCIAS_MANUEL_1()
        If mbAddNewFlag Then
            Dim ConexionSQL As SqlClient.SqlConnection
            Dim ComandoSQL As SqlClient.SqlCommand
            Dim recor As SqlClient.SqlDataReader

            ConexionSQL = New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            ComandoSQL = New SqlClient.SqlCommand

            Dim Qry As String
            Qry = "insert into [OP-VALORES] ("
            Qry = Qry & "NRO_OP,"
            Qry = Qry & "ID_TPE,"
            Qry = Qry & "DESCRIPCION,"
            Qry = Qry & "CANTIDAD,"
            Qry = Qry & "IMPORTE,"
            Qry = Qry & "ID_MONEDA,"
            Qry = Qry & "COTIZACION,"
            Qry = Qry & "FECHA,"
            Qry = Qry & "ID_BC,"
            Qry = Qry & "TITULAR,"
            Qry = Qry & "NRO_TRAN"
            Qry = Qry & ") values ("
            Qry = Qry & txtNroOP.Text & ","
            Qry = Qry & "13,"
            Qry = Qry & "'Correspondiente a FC M 0001 - 00000049 - MONEDA PESOS',"
            Qry = Qry & FORMATO_IMPORTE(1246.12) & ","
            Qry = Qry & FORMATO_IMPORTE(1246.12) & ","
            Qry = Qry & "1,"
            Qry = Qry & "1,"
            Qry = Qry & "'" & txtFecha.Text & "',"
            Qry = Qry & "14,"
            Qry = Qry & "'',"
            Qry = Qry & "0"
            Qry = Qry & ")"

            ConexionSQL.Open()
            Try
                ' The insert runs through ExecuteReader. The Finally block closes the connection
                ' even when the statement fails.
                ComandoSQL = New SqlClient.SqlCommand(Qry, ConexionSQL)
                recor = ComandoSQL.ExecuteReader
            Finally
                ConexionSQL.Close()
            End Try
        End If
        ' The values table is reloaded and the balance recomputed in either mode, so the form
        ' shows the current [OP-VALORES] rows.
        CreateDataTableVALORES(True)
        ACTUALIZAR_SALDO_VALORES()
    End Sub
End Class
