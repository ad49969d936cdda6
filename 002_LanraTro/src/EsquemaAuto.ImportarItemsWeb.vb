' Handles a form's toggle controls and a one-way import of catalogue items from a MySQL database
' into the local SQL Server ARTICULOS table. Each toggle's CheckedChanged handler recolors the
' control through CAMBIAR_COLOR and then passes it, with a fixed number, to
' ENVIA_ITEM_A_PRESUPUESTO. The import starts in btnBajada2_Click, which runs BAJAR_ARTICULOS and
' then reports the outcome from three fields the run leaves behind: cancelar, ErrorBajada and
' ItemsNuevos. During the run the loop pumps UI messages, so btnCancelar3_Click can set cancelar,
' and the loop stops at its next test.
#Region " IMPORTS "
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
#End Region

Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

#Region " EVENTOS "
    ''' <summary>
    ''' Every handler in this region follows the same two steps: recolor first, then forward the
    ''' sender with its own fixed number. CheckedChanged fires on both checking and unchecking, so
    ''' ENVIA_ITEM_A_PRESUPUESTO receives the control in either state and must read its Checked
    ''' value itself.
    ''' </summary>
    Private Sub RVPTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RVPTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 43)
    End Sub

    Private Sub RLUN_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RLUN.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 44)
    End Sub

    Private Sub RTRTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RTRTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 45)
    End Sub
#Region " Reparar "
    ''' <summary>
    ''' The handlers in this region use consecutive numbers from 46 to 63, one per control. Reusing
    ''' a number here would make two controls send the same value.
    ''' </summary>
    Private Sub RTRTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RTRTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 46)
    End Sub

    Private Sub RLLTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RLLTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 47)
    End Sub

    Private Sub RLLTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RLLTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 48)
    End Sub
    Private Sub RNETD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RNETD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 49)
    End Sub

    Private Sub RNETI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RNETI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 50)
    End Sub
    Private Sub RGTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RGTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 51)
    End Sub
    Private Sub RGTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RGTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 52)
    End Sub
    Private Sub RMGTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RMGTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 53)
    End Sub
    Private Sub RMGTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RMGTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 54)
    End Sub

    Private Sub RGFTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RGFTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 55)
    End Sub
    Private Sub RGFTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RGFTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 56)
    End Sub
    Private Sub RPTTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPTTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 57)
    End Sub
    Private Sub RPTTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPTTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 58)
    End Sub
    Private Sub RFTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RFTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 59)
    End Sub
    Private Sub RFTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RFTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 60)
    End Sub
    Private Sub RTB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RTB.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 61)
    End Sub
    Private Sub RPOTD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPOTD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 62)
    End Sub
    Private Sub RPOTI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPOTI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 63)
    End Sub
#End Region
    Private Sub RPT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPT.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 64)
    End Sub
    Private Sub RCPT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RCPT.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 65)
    End Sub
    Private Sub RPAT_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPAT.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 66)
    End Sub
    Private Sub RVPDI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RVPDI.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 67)
    End Sub
    Private Sub RVPDD_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RVPDD.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 68)
    End Sub
    ''' <summary>
    ''' CREJS and RREJS both send 69, CFRENTE and RFRENTE both send 70, and CPC and RPC both send
    ''' 71. Each pair forwards the same number, and only the name prefix separates them. Under
    ''' CAMBIAR_COLOR that prefix gives red for the C control and blue for the R control.
    ''' </summary>
    Private Sub CREJS_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CREJS.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 69)
    End Sub
    Private Sub RFRENTE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RFRENTE.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 70)
    End Sub
    Private Sub CFRENTE_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CFRENTE.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 70)
    End Sub
    Private Sub RREJS_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RREJS.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 69)
    End Sub
    Private Sub CPC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CPC.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 71)
    End Sub
    Private Sub RPC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RPC.CheckedChanged
        CAMBIAR_COLOR(sender)
        ENVIA_ITEM_A_PRESUPUESTO(sender, 71)
    End Sub
#End Region

    ''' <summary>
    ''' The sender is used late-bound through With, so Checked, Name, BackColor and ForeColor are
    ''' resolved at run time. A control without these members fails only when this runs. When
    ''' checked, a name starting with "R" gives blue on white and any other name gives red on white.
    ''' For example, RPT checked is blue and CPC checked is red. When unchecked, every control goes
    ''' back to black on gold whatever its prefix.
    ''' </summary>
    Private Sub CAMBIAR_COLOR(ByVal sender As Object)

        With sender
            If .Checked Then
                If sender.Name.ToString.StartsWith("R") Then
                    .BackColor = Color.Blue
                    .ForeColor = Color.White
                Else
                    .BackColor = Color.Red
                    .ForeColor = Color.White
                End If

            Else
                .BackColor = Color.Gold
                .ForeColor = Color.Black
            End If
        End With
    End Sub

#Region " IMPORTAR ITEMS DE LA WEB LANRATRO "

    ''' <summary>
    ''' The button is disabled for the whole run because BAJAR_ARTICULOS calls Application.DoEvents.
    ''' Without this, a second click could start a nested import while the first is still reading.
    ''' </summary>
    Private Sub btnBajada2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBajada2.Click
        btnBajada2.Enabled = False

        ' If cancelar is already set on entry, the import is skipped entirely, and the
        ' cancellation message below is still shown.
        If Not cancelar Then
            txtEstado.Text = "Procesando items... (aguarde unos minutos)"
            txtEstado.Refresh()
            ' The wait cursor is set before the import and restored only when BAJAR_ARTICULOS
            ' returns normally.
            PantallaPrincipal.Cursor = Cursors.WaitCursor
            Call BAJAR_ARTICULOS()
            PantallaPrincipal.Cursor = Cursors.Default
        End If

        btnCancelar3.Visible = False
        ProgressBar1.Visible = False
        txtEstado.Text = "..."
        btnBajada2.Enabled = True

        ' Cancellation is reported first and takes precedence. The error paths inside
        ' BAJAR_ARTICULOS show their own messages, so when ErrorBajada is set this handler stays
        ' silent. Only a clean run reports ItemsNuevos, with one wording for zero and another for
        ' a count.
        If cancelar Then
            XtraMessageBox.Show("Actualización cancelada por el usuario.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf Not ErrorBajada Then
            If ItemsNuevos = 0 Then
                XtraMessageBox.Show("Actualización completada con éxito,  no se encontraron items nuevos en la web LanraTro.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                XtraMessageBox.Show("Actualización completada con éxito,  se incorporaron " & ItemsNuevos.ToString & " item/s nuevos a la lista de items de su sistema.", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' Clearing the flag here lets the next click run the import even if the previous run was
        ' cancelled.
        cancelar = False

    End Sub

    ''' <summary>
    ''' This only raises the flag. The running loop sees it at its next test after
    ''' Application.DoEvents lets this click through.
    ''' </summary>
    Private Sub btnCancelar3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar3.Click
        cancelar = True
    End Sub

    ''' <summary>
    ''' Reset to False at the start of each import and set to True by the per-row insert failure or
    ''' by a MySqlException. btnBajada2_Click reads it to decide whether to show a success message.
    ''' </summary>
    Private ErrorBajada As Boolean

    ''' <summary>
    ''' Reads every catalogue row from MySQL and inserts into ARTICULOS only those whose derived
    ''' code is not already present. ItemsNuevos counts the rows actually inserted. If the catalogue
    ''' table has no rows, nothing is touched, and the caller reports that no new items were found.
    ''' </summary>
    Public Sub BAJAR_ARTICULOS()
        ItemsNuevos = 0
        ErrorBajada = False
        ' The count is taken in a separate query before reading. It sets the progress bar's
        ' Maximum and is the denominator shown in the status text.
        Dim TotalRegistros As Integer = KRN_MySQLLanratro.CANTIDAD_REGISTROS_MYSQL_LANRATRO("Select COUNT(*) from `ITEMS`")
        ' This connection stays open for the whole loop because the reader streams from it.
        ' Inserts go through a separate SQL Server connection, opened and closed for each new row.
        Dim ConexionCatalogo As New MySqlConnection(KRN_MySQLLanratro.CadenaConexionMySQLLanraTro)
        Dim LectorCatalogo As MySqlDataReader = Nothing
        Try
            Dim ComandoCatalogo As New MySqlCommand
            ConexionCatalogo.Open()
            'tomo los items del lanratro para su insercion
            ComandoCatalogo = New MySqlCommand("Select ID,TIPO,CODIGO,ARTICULO,DESCRIPCION from `ITEMS`", ConexionCatalogo)
            LectorCatalogo = ComandoCatalogo.ExecuteReader()
            If LectorCatalogo.HasRows Then
                ProgressBar1.Maximum = TotalRegistros
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                btnCancelar3.Visible = True
                btnCancelar3.Refresh()
                Dim Fg As New KRN_FuncionesGenerales.FuncionesGenerales
                ' These lookups run once per import, before the loop, and every inserted row
                ' reuses their results. Their results are concatenated into the insert text
                ' without quotes, so each must already be a literal SQL value.
                Dim VarRubro As String = USR_SQL.DEVOLUCION_PRIMARIA("RUBROS", "RUBRO", "ID_RUBRO", "PRE\OT", True)
                Dim VarMarca As String = USR_SQL.DEVOLUCION_PRIMARIA("MARCAS", "MARCA", "ID_MARCA", "N/A", True)
                Dim VarModelo As String = USR_SQL.DEVOLUCION_PRIMARIA("MODELOS", "MODELO", "ID_MODELO", "N/A", True)
                Dim VarMoneda As String = USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "NOMBRE", "ID_MONEDA", "1-Pesos", True)
                Dim VarUM As String = USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES MEDIDA", "UM", "ID_UM", "N/A", True)
                ' The server date is formatted once, so all rows inserted in one run share the
                ' same value. It is placed quoted as the first value of the insert.
                Dim FechaServer As String = SIS_FuncionesGenerales.FORMATO_FECHA(Fg.DEVOLVER_FECHA_SERVER(False))
                Dim VarTasaIva As String = USR_SQL.DEVOLUCION_PRIMARIA("TASAS IVA", "TI", "ID_TI", "21", True)
                Dim VarSubRubro As String = USR_SQL.DEVOLUCION_PRIMARIA("SUBRUBROS", "SR", "ID_SR", "CAMBIAR", True)
                Dim VarEntidad As String = USR_SQL.DEVOLUCION_PRIMARIA("VISTA ENTIDADES PROVEEDOR", "ENTIDAD_COMPLETA", "ID_ENTIDAD", "N/A (00-00000000-0)", True)
                Dim VarUnidadTiempo As String = USR_SQL.DEVOLUCION_PRIMARIA("UNIDADES TIEMPO", "UT", "ID_UT", "N/A", True)

                'traigo todos los items para su verificacion de existencia
                While LectorCatalogo.Read And Not cancelar
                    ' A catalogue row counts as already present when an article exists whose code
                    ' is TIPO trimmed, then "-X", then CODIGO trimmed, with single quotes doubled so they
                    ' stay inside the SQL literal. Rows found here are left untouched.
                    If USR_SQL.CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & LectorCatalogo("TIPO").ToString.Trim.Replace("'", "''") & "-X" & LectorCatalogo("CODIGO").ToString.Trim.Replace("'", "''") & "'") > 0 Then
                        ' Rows whose code already exists take this branch and are left as they
                        ' are.
                        Try
                        Catch exip As Exception
                            Throw New Exception("Update error :" & exip.ToString)
                        End Try

                    Else 'sino crea el item en la base windows
                        Try
                            Dim ConexionIns As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
                            Dim CmdIns As New SqlClient.SqlCommand
                            Dim readerIns As SqlDataReader
                            Dim InsertSql As String
                            ' The value list below is positional: the nth value fills Campos(n),
                            ' from 1 to 36. Adding or removing a column means changing both lists
                            ' at the same position, or the values shift into the wrong columns.
                            InsertSql = "insert into [ARTICULOS] ("
                            InsertSql = InsertSql & Campos(1) & ","
                            InsertSql = InsertSql & Campos(2) & ","
                            InsertSql = InsertSql & Campos(3) & ","
                            InsertSql = InsertSql & Campos(4) & ","
                            InsertSql = InsertSql & Campos(5) & ","
                            InsertSql = InsertSql & Campos(6) & ","
                            InsertSql = InsertSql & Campos(7) & ","
                            InsertSql = InsertSql & Campos(8) & ","
                            InsertSql = InsertSql & Campos(9) & ","
                            InsertSql = InsertSql & Campos(10) & ","
                            InsertSql = InsertSql & Campos(11) & ","
                            InsertSql = InsertSql & Campos(12) & ","
                            InsertSql = InsertSql & Campos(13) & ","
                            InsertSql = InsertSql & Campos(14) & ","
                            InsertSql = InsertSql & Campos(15) & ","
                            InsertSql = InsertSql & Campos(16) & ","
                            InsertSql = InsertSql & Campos(17) & ","
                            InsertSql = InsertSql & Campos(18) & ","
                            InsertSql = InsertSql & Campos(19) & ","
                            InsertSql = InsertSql & Campos(20) & ","
                            InsertSql = InsertSql & Campos(21) & ","
                            InsertSql = InsertSql & Campos(22) & ","
                            InsertSql = InsertSql & Campos(23) & ","
                            InsertSql = InsertSql & Campos(24) & ","
                            InsertSql = InsertSql & Campos(25) & ","
                            InsertSql = InsertSql & Campos(26) & ","
                            InsertSql = InsertSql & Campos(27) & ","
                            InsertSql = InsertSql & Campos(28) & ","
                            InsertSql = InsertSql & Campos(29) & ","
                            InsertSql = InsertSql & Campos(30) & ","
                            InsertSql = InsertSql & Campos(31) & ","
                            InsertSql = InsertSql & Campos(32) & ","
                            InsertSql = InsertSql & Campos(33) & ","
                            InsertSql = InsertSql & Campos(34) & ","
                            InsertSql = InsertSql & Campos(35) & ","
                            InsertSql = InsertSql & Campos(36)
                            InsertSql = InsertSql & ") values ("
                            ' Only the code, article and description come from the catalogue row,
                            ' and those three are passed as parameters. Every other column gets a
                            ' lookup result or a fixed default.
                            InsertSql = InsertSql & "'" & FechaServer & "',"
                            InsertSql = InsertSql & "@CODIGO,"
                            InsertSql = InsertSql & "@ARTICULO,"
                            InsertSql = InsertSql & "@DESCRIPCION,"
                            InsertSql = InsertSql & VarRubro & ","
                            InsertSql = InsertSql & VarMarca & ","
                            InsertSql = InsertSql & VarModelo & ","
                            InsertSql = InsertSql & VarMoneda & ","
                            InsertSql = InsertSql & VarUM & ","
                            InsertSql = InsertSql & VarTasaIva & ","
                            InsertSql = InsertSql & VarEntidad & ","
                            ' The empty strings, zeros and fixed date literals from here on are
                            ' constant defaults for columns the catalogue does not supply.
                            InsertSql = InsertSql & "'',"
                            InsertSql = InsertSql & "'',"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "'01/01/1900',"
                            InsertSql = InsertSql & "'01/01/1900',"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "'',"
                            InsertSql = InsertSql & VarSubRubro & ","
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "'01/01/1900',"
                            InsertSql = InsertSql & "'',"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "'',"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & VarUnidadTiempo & ","
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0,"
                            InsertSql = InsertSql & "0"
                            InsertSql = InsertSql & ")"
                            ConexionIns.Open()
                            Try
                            CmdIns = New SqlClient.SqlCommand(InsertSql, ConexionIns)
                            ' The code is TIPO trimmed, then "-X", then CODIGO trimmed, so TIPO
                            ' "AB " with CODIGO " 12" becomes "AB-X12". This matches the existence
                            ' check above. The check doubles quotes only because it builds its SQL
                            ' as text, while this value goes in as a parameter.
                            CmdIns.Parameters.AddWithValue("@CODIGO", LectorCatalogo("TIPO").ToString.Trim & "-X" & LectorCatalogo("CODIGO").ToString.Trim)
                            ' The article name joins TIPO and ARTICULO with a plain "-", without
                            ' the X used in the code.
                            CmdIns.Parameters.AddWithValue("@ARTICULO", LectorCatalogo("TIPO").ToString.Trim & "-" & LectorCatalogo("ARTICULO").ToString.Trim)
                            CmdIns.Parameters.AddWithValue("@DESCRIPCION", LectorCatalogo("DESCRIPCION").ToString.Trim)
                            ' Running the command is what performs the insert. An exception here
                            ' still closes the connection through the Finally before the outer
                            ' Catch handles it.
                            readerIns = CmdIns.ExecuteReader()
                            Finally
                                ConexionIns.Close()
                            End Try
                            ' An item is counted only after its insert completes. A row whose
                            ' insert throws is not counted; its error is shown and ends the run.
                            ItemsNuevos += 1
                        Catch exip As Exception
                            ' The first failing insert is reported, marks the run as failed and
                            ' leaves the loop. Rows after it are not processed.
                            PROCESAR_ERROR("EsquemaAuto.BAJAR_ARTICULOS", Err.Number, exip.Message, True, False)
                            ErrorBajada = True
                            Exit While
                        End Try

                    End If
                    ' Progress advances once per catalogue row read, whether that row was skipped
                    ' or inserted. With 500 rows, after the third row the status reads
                    ' "Actualizado 3 de 500 items."
                    ProgressBar1.Value += 1
                    txtEstado.Text = "Actualizado " & ProgressBar1.Value.ToString & " de " & TotalRegistros & " items."
                    ' This is where btnCancelar3 clicks get processed. The loop test uses And
                    ' rather than AndAlso, so after cancelar becomes True, Read is still called
                    ' once more before the loop ends.
                    Application.DoEvents()
                End While
                Fg = Nothing
            End If
        Catch exmy As MySqlException
            ' Only MySqlException is handled here: it hides the progress bar, shows the error
            ' number and message, and marks the run as failed. Other exceptions from outside the
            ' per-row Try pass to the caller after the Finally runs.
            KRN_MySQLLanratro.DESCONECTAR_MYSQL_LANRATRO()
            ProgressBar1.Visible = False
            MessageBox.Show("Error " & exmy.Number & " has occurred: " & exmy.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Err.Clear()
            ErrorBajada = True
            txtEstado.Text = "..."
            btnBajada2.Enabled = True
        Finally
            ' The reader is closed before its connection. It stays Nothing if the failure happened
            ' before ExecuteReader.
            If LectorCatalogo IsNot Nothing Then LectorCatalogo.Close()
            ConexionCatalogo.Close()
        End Try

    End Sub

#End Region
#Region " BOTONERA "
    ''' <summary>
    ''' Buttons are told apart by their exact caption text. Only "(F12) Salir" is handled, and it
    ''' calls CERRAR. A caption changed in the designer would silently stop working here.
    ''' </summary>
    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        Select Case e.Button.Caption
            Case "(F12) Salir"
                CERRAR()
        End Select

    End Sub
#End Region
End Class
