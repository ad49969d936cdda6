' Lets the user add or edit one cash line of a receipt, in pesos or dollars, and writes it to the
' RECIBOS-VALORES table. On load the currency lookup is filled from MONEDAS. Then either defaults
' are taken from the open Recibos form, or the stored line with id IdRegistroActual is read.
' Choosing a currency runs ACTUALIZA_IMPORTE and then CompletarCadena, which set the amount, rate,
' labels and amount in words. Saving and leaving both go through Me.Close, and FormClosing reads
' the flags set by GUARDAR or CERRAR to decide whether to call ACTUALIZAR_REGISTRO or to block the
' close.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Public Class ReciboEfectivo
    ''' <summary>
    ''' Closing flags read by FormClosing and set together by GUARDAR and CERRAR (or by Load for the
    ''' automatic save).
    ''' </summary>
    Dim m_confirmar As Boolean = True
    Dim m_cambios As Boolean = False
    Dim m_guardar As Boolean = False
    Dim m_cancelar As Boolean = False
    ''' <summary>
    ''' True only when the global ModoAddSimple is set; otherwise the form edits the stored line
    ''' with id IdRegistroActual.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    ''' <summary>
    ''' Backing table of the currency lookup, kept across calls so a refresh can clear its rows and
    ''' reuse its columns.
    ''' </summary>
    Dim tblMonedas As New DataTable("MONEDAS")
    Dim ImporteOriginal As Double = 0

    ''' <summary>
    ''' F11 and F12 do the same as the two BOTONERA buttons.
    ''' </summary>
    Private Sub Recibo_Efectivo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11   'GUARDAR CAMBIOS
                GUARDAR()
            Case Keys.F12   'CERRAR SIN GUARDAR
                CERRAR()
        End Select
    End Sub

    Private Sub Recibo_Efectivo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If USR_VariablesGlobalesProyecto.ModoAddSimple = True Then mbAddNewFlag = True
        CreateDataTableMONEDAS(False)

        If mbAddNewFlag = True Then
            Me.Text &= " - NUEVO"

            'DATOS PREDETERMINADOS DEL EFECTIVO
            txtEmpresa.Text = USR_VariablesGlobalesProyecto.msEmpresa
            ' The default amount is what is still unpaid, using VB's implicit text-to-number
            ' conversion: a balance of 1500 with 400 already in the receipt gives "1100.00".
            txtImporte.Text = Format((Recibos.txtTotalSaldos.Text - Recibos.txtTotalRecibo.Text), "#.00")
            GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("MONEDAS", "CODIGO", "ID_MONEDA", "P", True)
            GridLookUpEditMONEDAS.Select()

            ' With id -6 the flags are set as GUARDAR sets them and the form closes during Load,
            ' so FormClosing saves the default values without asking.
            If IdRegistroActual = -6 Then
                m_cambios = True
                m_confirmar = False
                m_guardar = True
                Me.Close()
            End If
        Else
            Me.Text &= " - MODIFICACION"
            ' The currency of a stored line cannot change, and the update statement does not write
            ' ID_MONEDA either.
            GridLookUpEditMONEDAS.Enabled = False

            ' The rate and amount are loaded before the currency, whose change handler reads them.
            txtCantidad.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "COTIZACION", IdRegistroActual, False)
            txtImporte.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "CANTIDAD", IdRegistroActual, False)
            ImporteOriginal = txtImporte.Text
            GridLookUpEditMONEDAS.EditValue = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "ID_MONEDA", IdRegistroActual, False)
            CompletarCadena()
            txtImporte.Select()

        End If
    End Sub
    ''' <summary>
    ''' Values come in the same order as the columns of tblMonedas; any other table name gives
    ''' Nothing.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As DataRow) As Object()
        Select Case Tabla
            Case "MONEDAS"
                Return New Object() {dr("ID_MONEDA"), _
                                     dr("NOMBRE"), _
                                     dr("SIMBOLO")}
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' The first call must pass False, which adds the columns and grid fields; later calls pass
    ''' True, which only clears the rows before reloading.
    ''' </summary>
    Public Function CreateDataTableMONEDAS(ByVal Refrescar As Boolean) As DataTable
        If Refrescar = False Then
            tblMonedas.Columns.Add("ID_MONEDA", GetType(Integer))
            tblMonedas.Columns.Add("NOMBRE", GetType(String))
            tblMonedas.Columns.Add("SIMBOLO", GetType(String))
        Else
            tblMonedas.Rows.Clear()
        End If
        Dim sSQL As String = "Select ID_MONEDA,NOMBRE,SIMBOLO from [MONEDAS]"

        Dim cnnDB As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Dim cmmDB As New SqlDataAdapter(sSQL, cnnDB)
        Dim dtsDB As New DataSet("consulta")

        Try
            Try
                ' An open failure is reported. The method then returns an empty table and the
                ' lookup gets no data source.
                cnnDB.Open()
            Catch ex As Exception
                PROCESAR_ERROR("CreateDataTableMONEDAS", Err.Number, ex.Message, True, False)
            End Try

            If cnnDB.State = ConnectionState.Open Then
                Try
                    cmmDB.Fill(dtsDB, "consulta")
                    cnnDB.Close()

                    Dim j As Integer
                    For j = 0 To dtsDB.Tables("consulta").Rows.Count - 1
                        tblMonedas.Rows.Add(CreateRow("MONEDAS", dtsDB.Tables("consulta").Rows(j)))
                    Next

                    If Refrescar = False Then
                        ' Grid columns are added only on the first load; ID_MONEDA stays in the
                        ' view but hidden.
                        With DirectCast(GridLookUpEditMONEDAS.Properties.View, DevExpress.XtraGrid.Views.Grid.GridView)

                            Dim IdMoneda As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("ID_MONEDA")
                            IdMoneda.VisibleIndex = 0
                            IdMoneda.Visible = False

                            Dim NOMBRE As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("NOMBRE")
                            NOMBRE.VisibleIndex = 1
                            NOMBRE.Caption = "Nombre"

                            Dim SIMBOLO As DevExpress.XtraGrid.Columns.GridColumn = .Columns.AddField("SIMBOLO")
                            SIMBOLO.VisibleIndex = 2
                            SIMBOLO.Caption = "Símbolo"
                        End With
                    End If

                    With GridLookUpEditMONEDAS.Properties
                        .DataSource = tblMonedas
                        ' The later assignment of NOMBRE replaces this one, so the lookup stores
                        ' ID_MONEDA and shows NOMBRE.
                        .DisplayMember = ("Monedas")
                        .NullText = "[Elija un Item]"
                        .ValueMember = "ID_MONEDA"
                        .DisplayMember = "NOMBRE"
                        .View.BestFitColumns()
                    End With
                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTableMONEDAS", Err.Number, ex.Message, True, False)
                End Try
            End If

            cnnDB.Dispose()
        Catch
            ' Errors outside the inner blocks are reported through the VB Err object, which is
            ' then cleared, so the method still returns the table.
            PROCESAR_ERROR("CreateDataTableMONEDAS", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try
        Return tblMonedas
    End Function
    Private Sub txtImporte_LostFocus(sender As Object, e As System.EventArgs) Handles txtImporte.LostFocus
        CompletarCadena()
    End Sub
    ''' <summary>
    ''' The amount is converted first, so CompletarCadena formats and spells the new amount.
    ''' </summary>
    Private Sub GridLookUpEditMONEDAS_EditValueChanged(sender As Object, e As System.EventArgs) Handles GridLookUpEditMONEDAS.EditValueChanged
        ACTUALIZA_IMPORTE()
        CompletarCadena()
    End Sub

    Private Sub ReciboEfectivo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim resp As DialogResult

        ' Me.Close called from GUARDAR, CERRAR or Load also counts as UserClosing, so every close
        ' path passes through this check.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios = True Then
                If m_confirmar = True Then
                    resp = XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    Select Case resp
                        Case Windows.Forms.DialogResult.Yes
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar = True Then
                    ' A failed save keeps the form open, and the values typed so far are kept.
                    If ACTUALIZAR_REGISTRO() = False Then
                        e.Cancel = True
                    End If

                End If
            Else
                ' Without GUARDAR or CERRAR the close is cancelled, so closing from the title bar
                ' does nothing.
                If m_cancelar = False Then e.Cancel = True
            End If
        End If
    End Sub

    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True
            ' Empty text is checked first because the numeric comparison below cannot convert it.
            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            ' The text is converted to a number for this comparison; text that is not a number
            ' throws and ends in the error message of the Catch, returning False.
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If
            Dim cnnEFECTIVO As New SqlConnection(CadenaConexionSQLWindows)
            Dim cmmEFECTIVO As New SqlCommand()

            Dim sSQL As String
            If mbAddNewFlag = True Then
                sSQL = "insert into [RECIBOS-VALORES] ("
                sSQL &= "NRO_REC,"
                sSQL &= "ID_TPE,"
                sSQL &= "DESCRIPCION,"
                sSQL &= "CANTIDAD,"
                sSQL &= "IMPORTE,"
                sSQL &= "ID_MONEDA,"
                sSQL &= "COTIZACION,"
                sSQL &= "FECHA,"
                sSQL &= "ID_BC,"
                sSQL &= "TITULAR,"
                sSQL &= "NRO_TRAN"
                sSQL &= ") values ("
                sSQL &= "@NRO_REC,"
                cmmEFECTIVO.Parameters.AddWithValue("@NRO_REC", Recibos.txtNroRecibo.Text)
                sSQL &= "@ID_TPE,"
                cmmEFECTIVO.Parameters.AddWithValue("@ID_TPE", IdTPE)
                ' Any currency text other than "1-Pesos" is described as dollars.
                Select Case GridLookUpEditMONEDAS.Text
                    Case "1-Pesos"
                        sSQL &= "'Efectivo - MONEDA PESOS',"
                    Case Else
                        sSQL &= "'Efectivo - MONEDA DOLARES',"
                End Select
                sSQL &= "@CANTIDAD,"
                cmmEFECTIVO.Parameters.AddWithValue("@CANTIDAD", FORMATO_IMPORTE(txtImporte.Text))
                sSQL &= "@IMPORTE,"
                ' IMPORTE is the amount times the rate: 5.00 dollars at 220.00 gives 1100.00, and
                ' a pesos line has rate 1.00, so both values match.
                cmmEFECTIVO.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE((txtImporte.Text * txtCantidad.Text)))
                sSQL &= "@ID_MONEDA,"
                cmmEFECTIVO.Parameters.AddWithValue("@ID_MONEDA", GridLookUpEditMONEDAS.EditValue)
                sSQL &= "@COTIZACION,"
                cmmEFECTIVO.Parameters.AddWithValue("@COTIZACION", FORMATO_IMPORTE(txtCantidad.Text))
                sSQL &= "@FECHA,"
                cmmEFECTIVO.Parameters.AddWithValue("@FECHA", Recibos.txtFecha.Text)
                ' ID_BC, TITULAR and NRO_TRAN are written as fixed literals rather than
                ' parameters.
                sSQL &= "14,"
                sSQL &= "'',"
                sSQL &= "0"
                sSQL &= ")"

            Else
                ' Only the amount, total and rate are updated; receipt number, date, currency and
                ' description stay as stored.
                sSQL = "update [RECIBOS-VALORES] SET "

                sSQL &= "[CANTIDAD]=@CANTIDAD,"
                cmmEFECTIVO.Parameters.AddWithValue("@CANTIDAD", FORMATO_IMPORTE(txtImporte.Text))

                sSQL &= "[IMPORTE]=@IMPORTE,"
                cmmEFECTIVO.Parameters.AddWithValue("@IMPORTE", FORMATO_IMPORTE((txtImporte.Text * txtCantidad.Text)))
                sSQL &= "[COTIZACION]=@COTIZACION"
                cmmEFECTIVO.Parameters.AddWithValue("@COTIZACION", FORMATO_IMPORTE(txtCantidad.Text))
            End If

            If mbAddNewFlag = True Then
            Else
                sSQL &= " WHERE ID_RV=@ID_RV"
                cmmEFECTIVO.Parameters.AddWithValue("@ID_RV", IdRegistroActual)
            End If

            Using cnnEFECTIVO
            cnnEFECTIVO.Open()
            cmmEFECTIVO.CommandText = sSQL
            cmmEFECTIVO.Connection = cnnEFECTIVO
            ' Executing the reader runs the statement; no rows are read, and the Using block
            ' closes the connection.
            Dim rdr As SqlDataReader = cmmEFECTIVO.ExecuteReader
            End Using

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Works from the lookup's displayed text; a null or empty choice leaves every field unchanged.
    ''' </summary>
    Private Sub CompletarCadena()
        LEER_COT_DOLAR()
        Select Case GridLookUpEditMONEDAS.Text
            Case "[EditValue is null]"
            Case ""
            Case "1-Pesos"
                ' Pesos are taken at a rate of 1.00.
                txtCantidad.Text = Format(1, "#.00")
                txtImporteSimbolo.Text = "Importe $"
                txtSonSimbolo.Text = "Son $"
                ' The amount in words is padded with dashes to 88 characters.
                txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Pesos").PadRight(88, "-"c)
            Case "2-Dólares"
                ' An edited line keeps the rate stored with it.
                If mbAddNewFlag = True Then txtCantidad.Text = Format(cdValorDolar, "#.00")
                txtImporteSimbolo.Text = "Importe U$S"
                txtSonSimbolo.Text = "Son U$S"
                ' The amount is reformatted to two decimals; the "#.00" format drops the leading
                ' zero, so 0.5 shows as ".50".
                txtImporte.Text = Format(CDbl(txtImporte.Text), "#.00")
                txtImporteLetras.Text = Numeros2Letras(txtImporte.Text, "Dólares").PadRight(88, "-"c)
        End Select
    End Sub
    ''' <summary>
    ''' Runs before CompletarCadena when the currency changes, and so in edit mode also when Load
    ''' sets the stored currency.
    ''' </summary>
    Private Sub ACTUALIZA_IMPORTE()
        Select Case GridLookUpEditMONEDAS.Text
            Case "[EditValue is null]"
            Case ""
            Case "1-Pesos"
                If mbAddNewFlag = False Then
                    ' In edit mode a pesos line shows the stored IMPORTE, which is the same as
                    ' CANTIDAD at a rate of 1.00.
                    txtImporte.Text = DEVOLUCION_PRIMARIA("RECIBOS-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
                End If
            Case "2-Dólares"
                If mbAddNewFlag = True Then
                    ' In add mode the default pesos balance is turned into dollars once, when the
                    ' currency is chosen. For example, 1100.00 / 220.00 = 5.00.
                    LEER_COT_DOLAR()
                    txtImporte.Text = Format((txtImporte.Text / cdValorDolar), "#.00")
                End If
        End Select
    End Sub

    Private Sub BOTONERA_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub
    ''' <summary>
    ''' Marks the close as a discard, so FormClosing neither saves nor blocks it.
    ''' </summary>
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Marks the close as a save without a prompt; FormClosing then runs ACTUALIZAR_REGISTRO and
    ''' keeps the form open if it fails.
    ''' </summary>
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub
End Class
