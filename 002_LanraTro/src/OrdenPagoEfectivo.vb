' Dialog that adds or edits one cash line of a payment order in the OP-VALORES table, in pesos or
' dollars, using the number, date and totals of the open OrdenDePago form. On load it fills the
' currency lookup from MONEDAS. In add mode it then proposes the parent's TotalSaldos minus
' TotalOP; in edit mode it loads the stored amount, rate and currency of row IdRegistroActual.
' Changing the currency runs ACTUALIZA_IMPORTE, which converts the amount, and then
' CompletarCadena, which sets the rate, the symbols and the amount in words. Saving and leaving
' both go through Close: GUARDAR and CERRAR set the m_ flags, and FormClosing reads them to decide
' whether ACTUALIZAR_REGISTRO writes the row and whether the form may close.
Imports LanraTro.SIS_FuncionesGenerales
Imports LanraTro.KRN_ManejoDeErrores
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports LanraTro.USR_SQL
Imports System.Data.SqlClient

Public Class OrdenPagoEfectivo

#Region "---------------------------------------------  DECLARACIONES  ---------------------------------------------"

    ''' <summary>
    ''' When True, closing with pending changes asks whether to save; GUARDAR and CERRAR clear it,
    ''' so their closes never ask.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Set by GUARDAR to mark a requested save; FormClosing saves only when it is True, and CERRAR
    ''' clears it.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' Outcome of the save decision in FormClosing; ACTUALIZAR_REGISTRO resets it to False when
    ''' validation fails.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR. When there are no pending changes it is the one flag that lets a
    ''' user-initiated close go through, so a close from any other source is refused.
    ''' </summary>
    Private m_cancelar As Boolean = False

    ''' <summary>
    ''' True for a new OP-VALORES row, False to edit the row whose ID_RV is IdRegistroActual; it
    ''' selects the insert or update branch and the amount rules in both calculation routines.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    ''' <summary>
    ''' Currency rows bound as the lookup's DataSource; its columns are created by the first
    ''' CreateDataTableMONEDAS call only.
    ''' </summary>
    Dim tblMonedas As New DataTable("MONEDAS")
    Private ImporteOriginal As Double = 0

#End Region


    Private Sub OpEfectivo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

#Region "---------------------------------------------  LOAD-INIT  -----------------------------------------------"

    Private Sub OpEfectivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This only ever turns add mode on; if ModoAddSimple is False the flag keeps its default
        ' False and the form edits an existing row.
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True

        'Carga grilla con monedas
        CreateDataTableMONEDAS(False)

        'Datos heredados
        txtEmpresa.Text = OrdenDePago.GridLookUpEditENTIDADES.Text
        '------------------------------------------------------------------------------
        'nuevo
        If mbAddNewFlag Then
            Me.Text = Me.Text & " - NUEVO"
            ' Proposes the unpaid balance of the parent order, e.g. 12000 - 2500 formats to
            ' 9500.00; the #.00 pattern drops a leading zero, so 0.5 shows as .50.
            txtImporte.Text = Format(CDbl(OrdenDePago.txtTotalSaldos.Text) - CDbl(OrdenDePago.txtTotalOP.Text), "#.00")
            ' Assigning EditValue raises EditValueChanged, so ACTUALIZA_IMPORTE and
            ' CompletarCadena run here with the proposed amount already in txtImporte.
            GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "CODIGO", "ID_MONEDA", "P", True)
            GridLookUpEditMONEDAS.Select()

            'modificacion
        Else
            Me.Text = Me.Text & " - MODIFICACION"
            ' The currency is locked when editing because the update branch of ACTUALIZAR_REGISTRO
            ' writes neither ID_MONEDA nor DESCRIPCION.
            GridLookUpEditMONEDAS.Enabled = False
            ' The rate and amount are loaded before the lookup is set, because the change handler
            ' reads them. For pesos, it reads IMPORTE from the database itself.
            txtCantidad.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "COTIZACION", IdRegistroActual, False)
            ' Column names and text boxes are crossed: COTIZACION goes to txtCantidad, and
            ' CANTIDAD, the amount in the line's own currency, goes to txtImporte. The save writes
            ' them back the same way.
            txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "CANTIDAD", IdRegistroActual, False)
            ImporteOriginal = CDbl(txtImporte.Text)
            GridLookUpEditMONEDAS.EditValue = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "ID_MONEDA", IdRegistroActual, False)
            ' Recomputes the rate, symbols and words from the loaded values; in edit mode the
            ' dollar branch keeps the stored rate instead of the current one.
            CompletarCadena()
            txtImporte.Select()

        End If

    End Sub

#End Region

#Region "VALORES AUXILIARES / FUNCIONES PARA CARGAR GRILLAS"

    ''' <summary>
    ''' Maps one MONEDAS query row to values in tblMonedas column order; any other table name yields
    ''' Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "MONEDAS"
                Return New Object() {dr("ID_MONEDA"), dr("NOMBRE"), dr("SIMBOLO")}
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Call with False once, since that path adds the table columns and the grid columns, and a
    ''' second False call would try to add columns already present; pass True to reload the rows
    ''' only. Errors are reported through PROCESAR_ERROR, and the table is returned with whatever
    ''' rows were filled.
    ''' </summary>
    Public Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable

        If Not Refrescar Then
            tblMonedas.Columns.Add("ID_MONEDA", GetType(Integer))
            tblMonedas.Columns.Add("NOMBRE", GetType(String))
            tblMonedas.Columns.Add("SIMBOLO", GetType(String))
        Else
            tblMonedas.Rows.Clear()
        End If

        'consulta
        Dim strSQL As String
        strSQL = "Select ID_MONEDA,NOMBRE,SIMBOLO from [MONEDAS]"

        Dim cn As SqlConnection = New SqlConnection(CadenaConexionSQLWindows)
        Dim da As SqlDataAdapter = New SqlDataAdapter(strSQL, cn)
        Dim ds As DataSet = New DataSet("consulta")

        Try

            'Abro la conexion con la base
            Try
                ' An open failure is reported. The state check below then skips the fill, and an
                ' empty table is returned.
                cn.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableMONEDAS", CStr(Err.Number), ex.Message, True, False)
            End Try

            'Control que la Base esta abierta
            If cn.State = ConnectionState.Open Then

                'Cargo el DataSEt
                Try

                    da.Fill(ds, "consulta")
                    cn.Close()

                    'lleno tblMonedas
                    Dim cont As Integer
                    For cont = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblMonedas.Rows.Add(CreateRow("MONEDAS", ds.Tables("consulta").Rows(cont)))
                    Next

                    If Not Refrescar Then

                        'columna id
                        Dim col As DevExpress.XtraGrid.Columns.GridColumn
                        ' The grid columns are added only on the first load: the id is hidden, and
                        ' name and symbol are shown.
                        col = GridLookUpEditMONEDAS.Properties.View.Columns.AddField("ID_MONEDA")
                        col.VisibleIndex = 0
                        col.Visible = False

                        col = GridLookUpEditMONEDAS.Properties.View.Columns.AddField("NOMBRE")
                        col.VisibleIndex = 1
                        col.Caption = "Nombre"

                        col = GridLookUpEditMONEDAS.Properties.View.Columns.AddField("SIMBOLO")
                        col.VisibleIndex = 2
                        col.Caption = "Símbolo"

                    End If

                    'Cargo la DataSource
                    With Me.GridLookUpEditMONEDAS.Properties
                        .DataSource = tblMonedas
                        .DisplayMember = "Monedas"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_MONEDA"
                        ' NOMBRE is the final display member, so the lookup's Text is the currency
                        ' name. CompletarCadena and ACTUALIZA_IMPORTE compare that text with
                        ' 1-Pesos and 2-Dólares, so the names in MONEDAS must match those literals
                        ' exactly.
                        .DisplayMember = "NOMBRE"
                        .View.BestFitColumns()
                    End With

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableMONEDAS", CStr(Err.Number), ex.Message, True, False)
                End Try

            End If

            ' Reached whether or not the open succeeded, so the connection is released on both
            ' paths; an exception escaping to the outer Catch skips it.
            cn.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTableMONEDAS", CStr(Err.Number), Err.Description, True, False)
            Err.Clear()
        End Try

        Return tblMonedas

    End Function

#End Region

#Region "----------------------------------------  CONTROLES DE EDICION  ----------------------------------------"



    ''' <summary>
    ''' A typed amount only refreshes the words and formatting; no currency conversion happens here.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub

    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged
        ' Conversion runs first so CompletarCadena formats and spells the converted amount.
        ACTUALIZA_IMPORTE()
        CompletarCadena()
    End Sub

#End Region

#Region "-----------------------------------------  ACTUALIZAR  REGISTRO  ----------------------------------------"

    ''' <summary>
    ''' Only closes started by the user are examined. Every save or exit passes through here,
    ''' because GUARDAR and CERRAR just set flags and call Close.
    ''' </summary>
    Private Sub OrdenPagoEfectivo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then

                If m_confirmar Then

                    ' habilitamos los dialogos de confirmación
                    Select Case DevExpress.XtraEditors.XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True

                        Case Windows.Forms.DialogResult.No
                            m_guardar = False

                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else

                    ' Si no hace falta confirmar, guardamos directamente 
                    m_guardar = True
                End If

                If m_guardar Then
                    ' A failed validation or database error returns False, which cancels the close
                    ' so the user can correct the amount.
                    Dim y As Boolean = ACTUALIZAR_REGISTRO()
                    If Not y Then
                        e.Cancel = True
                    End If
                End If

            Else
                ' With nothing to save, the close proceeds only when CERRAR asked for it.
                If Not m_cancelar Then
                    e.Cancel = True
                End If

            End If


        End If


    End Sub

    ''' <summary>
    ''' Validates the amount, then inserts a new OP-VALORES row or updates the current one. Any
    ''' exception, such as a non-numeric amount or rate in CDbl or a database failure, is shown in a
    ''' message box and returns False.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Try

            m_guardar = True

            'verificaciones

            If Me.txtImporte.Text = "" Then
                ' An OK-only box always returns OK, so an empty amount always stops the save here.
                If DevExpress.XtraEditors.XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Me.txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' Zero is refused the same way; the rate in txtCantidad is not checked here, so a
            ' blank rate fails in CDbl below and lands in the Catch.
            If CDbl(Me.txtImporte.Text) = 0 Then
                If DevExpress.XtraEditors.XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Me.txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' ------------------------------------------------------------------------------------
            '               ACTUALIZACION
            ' ------------------------------------------------------------------------------------

            Dim n_cn As SqlConnection
            Dim n_comm As SqlCommand
            Dim n_cadena As String

            n_cn = New SqlConnection(CadenaConexionSQLWindows)
            n_comm = New SqlCommand

            'nuevo
            If mbAddNewFlag Then

                'Add---------------------------
                n_cadena = "insert into [OP-VALORES] ("

                n_cadena = n_cadena & "NRO_OP,"
                n_cadena = n_cadena & "ID_TPE,"
                n_cadena = n_cadena & "DESCRIPCION,"
                n_cadena = n_cadena & "CANTIDAD,"
                n_cadena = n_cadena & "IMPORTE,"
                n_cadena = n_cadena & "ID_MONEDA,"
                n_cadena = n_cadena & "COTIZACION,"
                n_cadena = n_cadena & "FECHA,"
                n_cadena = n_cadena & "ID_BC,"
                n_cadena = n_cadena & "TITULAR,"
                n_cadena = n_cadena & "NRO_TRAN"
                n_cadena = n_cadena & ") values ("

                n_cadena = n_cadena & "@NRO_OP,"
                n_comm.Parameters.AddWithValue("@NRO_OP", OrdenDePago.txtNroOP.Text)
                n_cadena = n_cadena & "@ID_TPE,"
                n_comm.Parameters.AddWithValue("@ID_TPE", IdTPE)

                ' The description literal depends on the lookup text; any currency other than
                ' 1-Pesos is stored as dollars.
                If GridLookUpEditMONEDAS.Text = "1-Pesos" Then
                    n_cadena = n_cadena & "'Efectivo - MONEDA PESOS',"
                Else
                    n_cadena = n_cadena & "'Efectivo - MONEDA DOLARES',"
                End If

                n_cadena = n_cadena & "@CANTIDAD,"
                n_comm.Parameters.AddWithValue("@CANTIDAD", FORMATO_IMPORTE(txtImporte.Text))
                n_cadena = n_cadena & "@IMPORTE,"
                ' IMPORTE is the peso value, amount times rate: 10.00 dollars at 950.00 gives
                ' 9500.00, while pesos use rate 1.00, so IMPORTE equals CANTIDAD.
                n_comm.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(CStr(CDbl(txtImporte.Text) * CDbl(txtCantidad.Text))))
                n_cadena = n_cadena & "@ID_MONEDA,"
                n_comm.Parameters.AddWithValue("@ID_MONEDA", GridLookUpEditMONEDAS.EditValue)
                n_cadena = n_cadena & "@COTIZACION,"
                n_comm.Parameters.AddWithValue("@COTIZACION", FORMATO_IMPORTE(txtCantidad.Text))
                n_cadena = n_cadena & "@FECHA,"
                n_comm.Parameters.AddWithValue("@FECHA", OrdenDePago.txtFecha.Text)
                ' ID_BC, TITULAR and NRO_TRAN get fixed literal values for every cash line
                ' inserted here.
                n_cadena = n_cadena & "14,"
                n_cadena = n_cadena & "'',"
                n_cadena = n_cadena & "0"
                n_cadena = n_cadena & ")"

                'modificacion
            Else

                ' Editing rewrites only the amount, the rate and the derived peso value; order
                ' number, type, currency, description and date keep their stored values.
                n_cadena = "update [OP-VALORES] SET "

                n_cadena &= "[CANTIDAD]=@CANTIDAD,"
                n_comm.Parameters.AddWithValue("@CANTIDAD", FORMATO_IMPORTE(txtImporte.Text))

                n_cadena &= "[IMPORTE]=@IMPORTE,"
                n_comm.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE(CStr(CDbl(txtImporte.Text) * CDbl(txtCantidad.Text))))
                n_cadena &= "[COTIZACION]=@COTIZACION"
                n_comm.Parameters.AddWithValue("@COTIZACION", FORMATO_IMPORTE(txtCantidad.Text))

            End If

            If mbAddNewFlag Then

            Else
                n_cadena = n_cadena & " WHERE ID_RV=@ID_RV"
                n_comm.Parameters.AddWithValue("@ID_RV", IdRegistroActual)

            End If

            Try
                n_cn.Open()

                n_comm.CommandText = n_cadena
                n_comm.Connection = n_cn
                Dim n_dr As SqlDataReader
                ' The insert or update runs as soon as ExecuteReader is called. The Finally closes
                ' the connection whether or not it throws, and an exception then reaches the outer
                ' Catch.
                n_dr = n_comm.ExecuteReader()
            Finally
                n_cn.Close()
            End Try

            Return True

        Catch ex As Exception

            MessageBox.Show(ex.Message.ToString(), "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

#End Region

#Region "-------------------------------------  FUNCIONES AUX DE CALC IMPORTE  -------------------------------------"

    ''' <summary>
    ''' Sets the rate, currency labels and amount in words from the lookup text and txtImporte; a
    ''' null or blank selection leaves everything unchanged.
    ''' </summary>
    Private Sub CompletarCadena()
        'trae cotización valor dolar
        USR_SQL.LEER_COT_DOLAR()

        Select Case GridLookUpEditMONEDAS.Text
            Case "[EditValue is null]"
                Exit Sub

            Case ""
                'nada
                Exit Sub

            Case "1-Pesos"
                ' Pesos always use a rate of 1.00, so the saved IMPORTE equals the amount.
                txtCantidad.Text = Format(1, "#.00")
                txtImporteSimbolo.Text = "Importe $"
                txtSonSimbolo.Text = "Son $"
                ' The words are padded with dashes up to 88 characters; text already that long is
                ' left as is.
                txtImporteLetras.Text = Numeros2Letras(CDbl(txtImporte.Text), "Pesos").PadRight(88, "-"c)

            Case "2-Dólares"
                ' An edited line keeps the rate stored with it.
                If mbAddNewFlag Then txtCantidad.Text = Format(USR_VariablesGlobalesProyecto.cdValorDolar, "#.00")
                txtImporteSimbolo.Text = "Importe U$S"
                txtSonSimbolo.Text = "Son U$S"

                ' The amount is already in dollars here and is only reformatted.
                txtImporte.Text = Format(CDbl(txtImporte.Text), "#.00")

                txtImporteLetras.Text = Numeros2Letras(CDbl(txtImporte.Text), "Dólares").PadRight(88, "-"c)

        End Select

    End Sub

    ''' <summary>
    ''' Converts txtImporte when the currency changes; it must run before CompletarCadena, which
    ''' formats and spells the result.
    ''' </summary>
    Private Sub ACTUALIZA_IMPORTE()
        Select Case GridLookUpEditMONEDAS.Text
            Case "[EditValue is null]"
                Exit Sub

            Case ""
                'nada
                Exit Sub

            Case "1-Pesos"
                ' Pesos restores the amount.
                If Not mbAddNewFlag Then
                    ' In edit mode the peso amount comes from the stored IMPORTE column, which
                    ' holds the amount already multiplied by the rate.
                    txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
                Else
                    ' In add mode the parent balance is recomputed, which also undoes an earlier
                    ' division into dollars.
                    txtImporte.Text = Format(CDbl(OrdenDePago.txtTotalSaldos.Text) - CDbl(OrdenDePago.txtTotalOP.Text), "#.00")
                End If

            Case "2-Dólares"
                ' In add mode, txtImporte holds the peso balance, which is divided by the rate once,
                ' when the currency is chosen. For example, 9500.00 / 950.00 = 10.00.
                If mbAddNewFlag Then
                    ' The rate is read just before dividing, so the conversion uses the value
                    ' LEER_COT_DOLAR leaves in cdValorDolar.
                    USR_SQL.LEER_COT_DOLAR()
                    txtImporte.Text = Format(CDbl(txtImporte.Text) / USR_VariablesGlobalesProyecto.cdValorDolar, "#.00")
                End If

        End Select
    End Sub

#End Region

#Region "----------------------------------------  BOTONERA  ----------------------------------------"

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Buttons are told apart by caption text, so a caption changed in the designer no longer
        ' triggers its action.
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()

            Case "(F12) Salir"
                CERRAR()

        End Select

    End Sub

    ''' <summary>
    ''' Exit without saving: m_cancelar lets FormClosing allow the close, and m_cambios False skips
    ''' the save.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Save and close: m_cambios True with m_confirmar False makes FormClosing call
    ''' ACTUALIZAR_REGISTRO without asking, and a failed save keeps the form open with these flags
    ''' still set.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

#End Region

End Class
