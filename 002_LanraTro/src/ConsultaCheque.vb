' Shows one cheque: on load, CreateDataTable defines the columns of the class table and selects
' the row of [VISTA VDT] whose ID equals USR_VariablesGlobalesProyecto.IdRegistroActual. It copies
' each field through CreateRow into the table and then into the editors, and spells out the
' amount. The Campos array, the column definitions and the SELECT list name the same 23 fields in
' the same order, and CreateRow relies on that order by position. Closing goes only through
' CERRAR, reached by F12 or the "(F12) Salir" button, which sets the flag that FormClosing checks.
Imports DevExpress.XtraEditors.Controls

Public Class ConsultaCheque

    ''' <summary>
    ''' Held at class level, so columns and rows outlive one CreateDataTable call; a second call
    ''' appends more rows while the editors still read Rows(0).
    ''' </summary>
    Dim tbl As New DataTable("VDT") 'tabla de vista de detalle de vista cheque

    ''' <summary>
    ''' Key that CreateRow matches; any other table name makes CreateRow return Nothing.
    ''' </summary>
    Const NombreTabla As String = "VISTA VDT"

    ''' <summary>
    ''' Index 0 (ID) builds the WHERE clause; the other indexes pick the values copied into the
    ''' editors in CreateDataTable.
    ''' </summary>
    Dim Campos() As String = {"ID", "REFERENCIA", "NRO_COMPROBANTE", "DIFERIDO_B", "BANCO", "NRO_CTA", "FECHA_EMISION", "FECHA_VTO", "IMPORTE", "LIBRADOR", "CUIT", "LIBRADO", "ENDOSO", "ENDOSO2", "BC", "FECHA_INGRESO", "FECHA_ACREDITACION", "ENTREGADOA", "FECHA_OP", "NRO_OP", "FECHA_RECHAZO", "MOT_RECHAZO", "FECHA_DEPOSITO"}

    ''' <summary>
    ''' Set only by CERRAR; checked in FormClosing.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' Every user close request is cancelled unless CERRAR has set m_cancelar first, so the title-bar
    ''' close button and Alt+F4 do nothing. The flag is never reset, so once set the form closes.
    ''' </summary>
    Private Sub ConsultaCheque_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' F12 takes the same path as the Salir button, so the close is not cancelled.
    ''' </summary>
    Private Sub ConsultaCheque_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.F12
                CERRAR()

        End Select

    End Sub

    ''' <summary>
    ''' The returned table is not used here; the call is made for its side effect of filling the
    ''' editors.
    ''' </summary>
    Private Sub ConsultaCheque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CreateDataTable()

    End Sub
    ''' <summary>
    ''' Builds an object array in tbl's column order, so Rows.Add(object()) puts each value in the
    ''' column at the same index: fila(8) takes IMPORTE and lands in the Double column.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        Select Case Tabla

            Case NombreTabla

                ' Upper bound 22 gives 23 slots, one per entry in Campos.
                Dim fila(22) As Object

                fila(0) = dr.Item(Campos(0))
                fila(1) = dr.Item(Campos(1))
                fila(2) = dr.Item(Campos(2))
                fila(3) = dr.Item(Campos(3))
                fila(4) = dr.Item(Campos(4))
                fila(5) = dr.Item(Campos(5))
                fila(6) = dr.Item(Campos(6))
                fila(7) = dr.Item(Campos(7))
                fila(8) = dr.Item(Campos(8))
                fila(9) = dr.Item(Campos(9))
                fila(10) = dr.Item(Campos(10))
                fila(11) = dr.Item(Campos(11))
                fila(12) = dr.Item(Campos(12))
                fila(13) = dr.Item(Campos(13))
                fila(14) = dr.Item(Campos(14))
                fila(15) = dr.Item(Campos(15))
                fila(16) = dr.Item(Campos(16))
                fila(17) = dr.Item(Campos(17))
                fila(18) = dr.Item(Campos(18))
                fila(19) = dr.Item(Campos(19))
                fila(20) = dr.Item(Campos(20))
                fila(21) = dr.Item(Campos(21))
                fila(22) = dr.Item(Campos(22))

                Return fila

            Case Else

                Return Nothing

        End Select

    End Function
    Public Function CreateDataTable() As DataTable

        Try

            ' If the columns already exist, the first Add throws, the Catch below clears the
            ' error, and the existing columns stay in use.
            tbl.Columns.Add("ID", GetType(System.Int32))
            tbl.Columns.Add("REFERENCIA", GetType(System.String))
            tbl.Columns.Add("NRO_COMPROBANTE", GetType(System.String))
            tbl.Columns.Add("DIFERIDO_B", GetType(System.String))
            tbl.Columns.Add("BANCO", GetType(System.String))
            tbl.Columns.Add("NRO_CTA", GetType(System.String))
            tbl.Columns.Add("FECHA_EMISION", GetType(System.DateTime))
            tbl.Columns.Add("FECHA_VTO", GetType(System.DateTime))
            tbl.Columns.Add("IMPORTE", GetType(System.Double))
            tbl.Columns.Add("LIBRADOR", GetType(System.String))
            tbl.Columns.Add("CUIT", GetType(System.String))
            tbl.Columns.Add("LIBRADO", GetType(System.String))
            tbl.Columns.Add("ENDOSO", GetType(System.String))
            tbl.Columns.Add("ENDOSO2", GetType(System.String))
            tbl.Columns.Add("BC", GetType(System.String))
            tbl.Columns.Add("FECHA_INGRESO", GetType(System.DateTime))
            tbl.Columns.Add("FECHA_ACREDITACION", GetType(System.DateTime))
            tbl.Columns.Add("ENTREGADOA", GetType(System.String))
            tbl.Columns.Add("FECHA_OP", GetType(System.DateTime))
            tbl.Columns.Add("NRO_OP", GetType(System.String))
            tbl.Columns.Add("FECHA_RECHAZO", GetType(System.DateTime))
            tbl.Columns.Add("MOT_RECHAZO", GetType(System.String))
            tbl.Columns.Add("FECHA_DEPOSITO", GetType(System.DateTime))

        Catch

            Err.Clear()

        End Try


        Dim Cnn As SqlClient.SqlConnection
        Dim AdpCli As SqlClient.SqlDataAdapter
        Dim Ds As DataSet

        Dim sSQL As String

        Dim i As Integer

        ' Only the column name is concatenated; the id value is passed as a parameter.
        sSQL = "Select ID,REFERENCIA,NRO_COMPROBANTE,DIFERIDO_B,BANCO,NRO_CTA,FECHA_EMISION,FECHA_VTO,IMPORTE,LIBRADOR,CUIT,LIBRADO,ENDOSO,ENDOSO2,BC,FECHA_INGRESO,FECHA_ACREDITACION,ENTREGADOA,FECHA_OP,NRO_OP,FECHA_RECHAZO,MOT_RECHAZO,FECHA_DEPOSITO from [VISTA VDT] where " & Campos(0) & "=@IdRegistro"

        Cnn = New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)

        AdpCli = New SqlClient.SqlDataAdapter(sSQL, Cnn)
        AdpCli.SelectCommand.Parameters.AddWithValue("@IdRegistro", USR_VariablesGlobalesProyecto.IdRegistroActual)

        Ds = New DataSet("consulta")

        Try

            Try

                Cnn.Open()

            Catch ex As Exception
                ' An open failure is reported. The form then keeps its designer defaults.
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try


            ' When Open failed, filling is skipped and only Dispose runs.
            If Cnn.State = ConnectionState.Open Then

                Try

                    AdpCli.Fill(Ds, "consulta")
                    Cnn.Close()

                    ' Each source row passes through CreateRow so its values match tbl's column
                    ' order.
                    For i = 0 To Ds.Tables("consulta").Rows.Count - 1
                        tbl.Rows.Add(CreateRow(NombreTabla, Ds.Tables("consulta").Rows(i)))
                    Next

                    ' With no matching row, Rows(0) throws, the inner Catch reports it, and the
                    ' editors keep whatever they held.
                    txtNroRecibo.Text = tbl.Rows(0).Item(Campos(1))
                    txtNroCheque.Text = tbl.Rows(0).Item(Campos(2))
                    ' The value is compared with 0 by VB's loose conversion, so a stored "0"
                    ' leaves the box unchecked and any other number checks it.
                    If tbl.Rows(0).Item(Campos(3)) = 0 Then
                        CheckEditDIFERIDO.Checked = False
                    Else
                        CheckEditDIFERIDO.Checked = True
                    End If
                    ' Concatenating with "" turns a DBNull into an empty string, so null columns
                    ' show blank.
                    txtBanco.Text = "" & tbl.Rows(0).Item(Campos(4))
                    txtNroCuenta.Text = "" & tbl.Rows(0).Item(Campos(5))
                    txtFechaEmision.EditValue = tbl.Rows(0).Item(Campos(6))
                    txtFechaVencimiento.EditValue = tbl.Rows(0).Item(Campos(7))
                    txtImporte.Text = tbl.Rows(0).Item(Campos(8))

                    ' The amount is read back from the text box with CDbl, and the result of
                    ' Numeros2Letras is padded with dashes to 88 characters; a 30-character result
                    ' gets 58 dashes.
                    txtImporteLetras.Text = SIS_FuncionesGenerales.Numeros2Letras(CDbl(txtImporte.Text), "Pesos").PadRight(88, "-")

                    txtLibrador.Text = "" & tbl.Rows(0).Item(Campos(9))
                    txtCUIT.Text = "" & tbl.Rows(0).Item(Campos(10))
                    txtLibrado.Text = "" & tbl.Rows(0).Item(Campos(11))
                    txtEndoso.Text = "" & tbl.Rows(0).Item(Campos(12))
                    txtEndoso2.Text = "" & tbl.Rows(0).Item(Campos(13))
                    txtBancoPropio.Text = "" & tbl.Rows(0).Item(Campos(14))
                    ' FECHA_DEPOSITO (index 22) feeds this editor, so the indexes here do not run
                    ' in order.
                    txtFechaDeposito.EditValue = tbl.Rows(0).Item(Campos(22))
                    txtFechaAcreditacion.EditValue = tbl.Rows(0).Item(Campos(16))
                    txtEntregadoA.Text = "" & tbl.Rows(0).Item(Campos(17))
                    txtFechaOP.EditValue = tbl.Rows(0).Item(Campos(18))
                    txtNroOP.Text = "" & tbl.Rows(0).Item(Campos(19))
                    txtFechaRechazo.EditValue = tbl.Rows(0).Item(Campos(20))

                    txtMotivoRechazo.Text = "" & tbl.Rows(0).Item(Campos(21))

                    txtFechaVencimiento.Text = tbl.Rows(0).Item(Campos(7))

                Catch ex As Exception

                    ' Any failure while filling or displaying is reported, and control still
                    ' reaches Dispose.
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                    Err.Clear()

                End Try

            End If

            Cnn.Dispose()

        Catch

            ' Catches what escapes the inner handlers, reported through Err rather than an
            ' exception object.
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()

        End Try

        ' The table is returned even after a failure, with whatever rows were added.
        Return tbl

    End Function


    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Matches the exact caption text, so renaming the button breaks closing.
        Select Case e.Button.Caption

            Case "(F12) Salir"
                CERRAR()

        End Select

    End Sub

    Private Sub CERRAR()

        ' The flag must be set before Close, or FormClosing cancels the request.
        m_cancelar = True

        Me.Close()

    End Sub

End Class
