' Records or edits one cash movement in pesos or dollars in the MOVIMIENTOS-VALORES table. On load
' it fills the currency lookup from MONEDAS, then either prefills the amount from the receipt's
' pending balance (add mode) or reads the stored rate, amount and currency of the current record
' (edit mode). Currency changes run ACTUALIZA_IMPORTE and then CompletarCadena, which convert the
' amount, set the rate and symbol labels and write the amount in words. Save and exit only set the
' flag fields and close the form; the FormClosing handler reads those flags to ask, save through
' ACTUALIZAR_REGISTRO, or refuse the close.
Imports LanraTro.USR_VariablesGlobalesProyecto
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Public Class MovEfectivo
    Private m_confirmar As Boolean = True           '=DEBE PREGUNTAR SI DESEA GUARDAR
    Private m_cambios As Boolean = False            '=SE HICIERON CAMBIOS EN EL FORMULARIO
    Private m_guardar As Boolean = False            '=EL USUARIO DESEA GUARDAR LOS CAMBIOS AUNQUE NO SE LE PREGUNTE
    ''' <summary>
    ''' Set only by CERRAR; lets a close with no pending changes go through instead of being
    ''' refused.
    ''' </summary>
    Private m_cancelar As Boolean = False
    ''' <summary>
    ''' True for a new movement; chooses insert or update on save and whether the dollar amount and
    ''' rate are recomputed.
    ''' </summary>
    Private mbAddNewFlag As Boolean
    ''' <summary>
    ''' Backing table for the currency lookup; its columns are defined once and its rows are
    ''' replaced on refresh.
    ''' </summary>
    Dim tblMonedas As New DataTable("MONEDAS")
    ''' <summary>
    ''' Holds the amount loaded in edit mode.
    ''' </summary>
    Private ImporteOriginal As Double = 0


    'DESCRIPCION: DEVUELVO EL VALOR DE LOS REGISTROS DE UNA TABLA PARA RECORRALOS
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()

        ' Values go in the same order as the tblMonedas columns so Rows.Add can take the array
        ' directly; any other table name gives Nothing.
        Select Case Tabla
            Case "MONEDAS"
                Dim r(2) As Object
                r(0) = dr("ID_MONEDA")
                r(1) = dr("NOMBRE")
                r(2) = dr("SIMBOLO")
                Return r

            Case Else : Return Nothing
        End Select

    End Function

    Public Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        Dim cadena As String

        ' Refrescar must be False only on the first call, because the DataTable rejects a column
        ' name that already exists.
        If Refrescar = False Then
            Me.tblMonedas.Columns.Add("ID_MONEDA", GetType(Int32))
            Me.tblMonedas.Columns.Add("NOMBRE", GetType(String))
            Me.tblMonedas.Columns.Add("SIMBOLO", GetType(String))
        Else
            Me.tblMonedas.Rows.Clear()
        End If

        cadena = "Select ID_MONEDA,NOMBRE,SIMBOLO from [MONEDAS]"

        Dim con As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(cadena, con)
        Dim dsOC As New DataSet("consulta")

        Try
            Dim i As Integer

            Try
                ' An open failure is reported, and the method then returns the table with no rows.
                con.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableMONEDAS", Err.Number, ex.Message, True, False)
            End Try

            ' If the connection did not open, the table is returned unchanged.
            If con.State = ConnectionState.Open Then
                Try
                    da.Fill(dsOC, "consulta")
                    con.Close()

                    For i = 0 To dsOC.Tables("consulta").Rows.Count - 1
                        Me.tblMonedas.Rows.Add(CreateRow("MONEDAS", dsOC.Tables("consulta").Rows(i)))
                    Next

                    ' Grid columns are built only on the first load; the ID column is kept for the
                    ' value but hidden.
                    If Refrescar = False Then
                        Dim Columna1 As DevExpress.XtraGrid.Columns.GridColumn

                        Columna1 = Me.GridLookUpEditMONEDAS.Properties.View.Columns.AddField("ID_MONEDA")
                        Columna1.VisibleIndex = 0
                        Columna1.Visible = False

                        Columna1 = Me.GridLookUpEditMONEDAS.Properties.View.Columns.AddField("NOMBRE")
                        Columna1.VisibleIndex = 1
                        Columna1.Caption = "Nombre"

                        Columna1 = Me.GridLookUpEditMONEDAS.Properties.View.Columns.AddField("SIMBOLO")
                        Columna1.VisibleIndex = 2
                        Columna1.Caption = "Símbolo"

                    End If

                    ' The lookup stores ID_MONEDA as its value and shows NOMBRE; the last
                    ' DisplayMember assignment is the one that holds.
                    With Me.GridLookUpEditMONEDAS.Properties
                        .DataSource = Me.tblMonedas
                        .DisplayMember = "Monedas"
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_MONEDA"
                        .DisplayMember = "NOMBRE"
                        .View.BestFitColumns()
                    End With

                Catch Ex As Exception
                    PROCESAR_ERROR("CreateDataTableMONEDAS", Err.Number, Ex.Message, True, False)
                End Try
            End If
            con.Dispose()
        Catch Ex As Exception
            ' Any other failure is reported and the table is still returned with whatever rows it
            ' has.
            PROCESAR_ERROR("CreateDataTableMONEDAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        Return Me.tblMonedas

    End Function

    ''' <summary>
    ''' Leaving the amount field reformats it and rewrites the amount in words.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte.LostFocus

        Call CompletarCadena()

    End Sub

    ''' <summary>
    ''' The amount is converted first so that CompletarCadena formats and spells the converted
    ''' value.
    ''' </summary>
    Private Sub GridLookUpEditMONEDAS_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged
        Call ACTUALIZA_IMPORTE()
        Call CompletarCadena()
    End Sub

    Private Function ACTUALIZAR_REGISTRO() As Boolean


        Try

            ' Assumed true up front and reset on each validation failure, so FormClosing sees the
            ' outcome.
            m_guardar = True

            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False

                End If
            End If

            ' The text is compared as a number; non-numeric text throws here and is reported by
            ' the outer handler, which returns False.
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False

                End If
            End If

            Dim Conexion As New SqlConnection(CadenaConexionSQLWindows)
            Dim Comando As New SqlCommand
            Dim Cadena As String

            If mbAddNewFlag = True Then


                Cadena = "insert into [MOVIMIENTOS-VALORES] ("
                Cadena += "NRO_MOV,"
                Cadena += "ID_TC,"
                Cadena += "DESCRIPCION,"
                Cadena += "CANTIDAD,"
                Cadena += "IMPORTE,"
                Cadena += "ID_MONEDA,"
                Cadena += "COTIZACION,"
                Cadena += "FECHA,"
                Cadena += "ID_BC,"
                Cadena += "TITULAR,"
                Cadena += "NRO_TRAN,"
                Cadena += "INGRESO_B"
                Cadena += ") values ("
                Cadena += "@NRO_MOV,"
                ' The movement number and date come from the open CanjeValores form.
                Comando.Parameters.AddWithValue("@NRO_MOV", CanjeValores.txtNroMovimiento.Text)

                ' The type code comes from IdTipoIngreso only when IdTipoEgreso is empty; the same
                ' test sets INGRESO_B to 1 or 0 below.
                If IdTipoEgreso = "" Then
                    Cadena += "@ID_TC,"
                    Comando.Parameters.AddWithValue("@ID_TC", IdTipoIngreso)
                Else
                    Cadena += "@ID_TC,"
                    Comando.Parameters.AddWithValue("@ID_TC", IdTipoEgreso)
                End If

                ' The description is chosen by the displayed text, so any currency other than
                ' "1-Pesos" is labelled as dollars.
                If Me.GridLookUpEditMONEDAS.Text = "1-Pesos" Then
                    Cadena += "'Efectivo - MONEDA PESOS',"
                Else
                    Cadena += "'Efectivo - MONEDA DOLARES',"
                End If


                ' CANTIDAD gets the typed amount, IMPORTE the amount times the rate, COTIZACION
                ' the rate: 100 dollars at 350 stores 100, 35000 and 350.
                Cadena += FORMATO_IMPORTE(txtImporte.Text) & ","
                Cadena += FORMATO_IMPORTE(CType(txtImporte.Text * txtCantidad.Text, String)) & ","
                Cadena += "@ID_MONEDA,"
                Comando.Parameters.AddWithValue("@ID_MONEDA", Me.GridLookUpEditMONEDAS.EditValue)
                Cadena += FORMATO_IMPORTE(txtCantidad.Text) & ","
                Cadena += "@FECHA,"
                Comando.Parameters.AddWithValue("@FECHA", CanjeValores.txtFechaMovimiento.Text)
                ' ID_BC, TITULAR and NRO_TRAN are written as fixed literals.
                Cadena += "14,"
                Cadena += "'',"
                Cadena += "0,"


                If IdTipoEgreso = "" Then
                    Cadena += "1"
                Else
                    Cadena += "0"
                End If


                Cadena += ")"
            Else
                ' An update changes only amount, total and rate; currency, date and type keep
                ' their stored values, which is why the lookup is locked in edit mode.
                Cadena = "update [MOVIMIENTOS-VALORES] SET "
                Cadena += "[CANTIDAD]=" & FORMATO_IMPORTE(txtImporte.Text) & ","
                Cadena += "[IMPORTE]=" & FORMATO_IMPORTE(CType(txtImporte.Text * txtCantidad.Text, String)) & ","

                Cadena += "[COTIZACION]=" & FORMATO_IMPORTE(txtCantidad.Text)
            End If

            If mbAddNewFlag = True Then

            Else
                ' The row to update is the one identified by the global current record id.
                Cadena += " WHERE ID_RV=@ID_RV"
                Comando.Parameters.AddWithValue("@ID_RV", USR_VariablesGlobalesProyecto.IdRegistroActual)

            End If

            Try
                Conexion.Open()
                Comando.CommandText = Cadena
                Comando.Connection = Conexion
                Dim dr As SqlClient.SqlDataReader
                ' The insert or update runs through ExecuteReader; no rows are read back.
                dr = Comando.ExecuteReader
            Finally
                Comando.Dispose()
                Conexion.Dispose()
            End Try

            Return True

        Catch ex As Exception
            ' Any failure is shown and gives False, which makes FormClosing keep the form open.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    Private Sub CompletarCadena()

        ' The dollar branch below reads cdValorDolar, so the rate is read before the branches.
        LEER_COT_DOLAR()

        Select Case Me.GridLookUpEditMONEDAS.Text
            ' A null or empty currency leaves every field as it is.
            Case "[EditValue is null]"

            Case "" 'CUANDO CAMBIO DE REGISTRO

            Case "1-Pesos"
                ' Pesos use a fixed rate of 1.00, so IMPORTE equals CANTIDAD when saved.
                txtCantidad.Text = Format(1, "#.00")
                Me.txtImporteSimbolo.Text = "Importe $"
                Me.txtSonSimbolo.Text = "Son $"

                ' The words are padded with dashes to 88 characters so the line is filled.
                txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-"c)
            Case "2-Dólares"
                ' An edited movement keeps the rate stored with it.
                If mbAddNewFlag = True Then txtCantidad.Text = Format(cdValorDolar, "#.00")
                Me.txtImporteSimbolo.Text = "Importe U$S"
                Me.txtSonSimbolo.Text = "Son U$S"

                ' The dollar amount is rounded to two decimals; non-numeric text makes CDbl throw.
                txtImporte.Text = Format(CDbl(txtImporte.Text), "#.00")

                txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Dólares").PadRight(88, "-"c)
        End Select

    End Sub

    ''' <summary>
    ''' Sets txtImporte when the currency changes, before CompletarCadena formats it.
    ''' </summary>
    Private Sub ACTUALIZA_IMPORTE()

        Select Case Me.GridLookUpEditMONEDAS.Text
            Case "[EditValue is null]"

            Case "" 'CUANDO CAMBIO DE REGISTRO

            Case "1-Pesos"
                If mbAddNewFlag = False Then
                    ' In edit mode the stored IMPORTE is reloaded; with a rate of 1 it matches the
                    ' CANTIDAD read on load.
                    txtImporte.Text = DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "IMPORTE", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
                End If

            Case "2-Dólares"
                ' In add mode the prefilled amount is in pesos and is converted to dollars once,
                ' when the currency is chosen: 35000 / 350 gives 100.00.
                If mbAddNewFlag = True Then
                    LEER_COT_DOLAR()
                    txtImporte.Text = Format(txtImporte.Text / cdValorDolar, "#.00")
                End If
        End Select


    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Buttons are matched by their exact captions, so renaming a caption disables its action.
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub


    'FUNCIONES DE USO GENERAL
    Private Sub CERRAR()
        ' Marks no pending changes and an explicit cancel, so FormClosing lets the form close
        ' without saving.
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub GUARDAR()

        ' Marks changes and skips the question, so FormClosing saves directly and stays open if
        ' the save fails.
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()

    End Sub

    Private Sub MovEfectivo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only closes started by the user are checked; other reasons close without saving.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then   '=HAY CAMBOS PENDIENTES

                If m_confirmar = True Then '=SE LE PREGUNTA SI DESEA GUARDAR LOS CAMBIOS
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, Windows.Forms.MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            ' Cancel keeps the form open and leaves the record unsaved.
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If

                If m_guardar = True Then
                    ' A failed validation or save keeps the form open for correction.
                    If ACTUALIZAR_REGISTRO() = False Then e.Cancel = True
                End If
            Else
                ' With no pending changes the close is allowed only after CERRAR, so the window's
                ' own close box is refused.
                If m_cancelar = False Then
                    e.Cancel = True
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' F11 and F12 do the same as the two buttons.
    ''' </summary>
    Private Sub MovEfectivo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()

        End Select
    End Sub

    Private Sub MovEfectivo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Add mode is taken from the global ModoAddSimple flag; otherwise the form edits the
        ' current record.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If

        Call CreateDataTableMONEDAS(False)

        If mbAddNewFlag Then
            Me.Text = Me.Text + " - NUEVO"
            ' The suggested amount is the receipt's pending balance: 500.00 in saldos minus 320.00
            ' already in the receipt gives 180.00.
            txtImporte.Text = Format(CType(Recibos.txtTotalSaldos.Text, Double) - CType(Recibos.txtTotalRecibo.Text, Double), "#.00")
            ' The default currency is the one whose CODIGO is "P"; setting it fires
            ' EditValueChanged, which fills the labels and words.
            Me.GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("MONEDAS", "CODIGO", "ID_MONEDA", "P", True)
        Else
            Me.Text = Me.Text + " - MODIFICACION"
            ' The currency cannot change in edit mode because the update does not write ID_MONEDA.
            Me.GridLookUpEditMONEDAS.Enabled = False
            ' Setting the currency fires EditValueChanged, so the rate and amount are loaded before
            ' it, then CompletarCadena runs again with them.
            txtCantidad.Text = DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "COTIZACION", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtImporte.Text = DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "CANTIDAD", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text
            Me.GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("MOVIMIENTOS-VALORES", "ID_RV", "ID_MONEDA", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            Call CompletarCadena()
        End If

        ' Focus goes to the amount so it can be typed or corrected straight away.
        txtImporte.Select()

    End Sub
End Class
