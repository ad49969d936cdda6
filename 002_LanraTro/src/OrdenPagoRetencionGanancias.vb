' Runs a small dialog that inserts or edits one row of the OP-VALORES table, holding an amount and
' a description. Load picks the mode and, when editing, fills the fields from the current record.
' The F11/F12 keys and the two toolbar buttons call GUARDAR or CERRAR, which set the shared m_
' flags and then call Me.Close(). FormClosing reads those flags, and on a save it calls
' ACTUALIZAR_REGISTRO, keeping the form open if that returns False. Inserts take the order number
' and date from the open OrdenDePago form.
Imports DevExpress.XtraEditors

Public Class OrdenPagoRetencionGanancias

#Region "VARIABLES GLOBALES"

    Dim m_confirmar As Boolean = True 'definir si confirma o no la salida
    Dim m_cambios As Boolean = False 'definir si hubo cambios en el formulario
    Dim m_guardar As Boolean = False 'definir si guarda o cancela los cambios
    ''' <summary>
    ''' Only CERRAR sets this to True. When there are no pending changes, FormClosing lets a user
    ''' close go ahead only if it is True, so closing the window directly with the initial flags is
    ''' cancelled.
    ''' </summary>
    Dim m_cancelar As Boolean = False

    ''' <summary>
    ''' True means ACTUALIZAR_REGISTRO builds an INSERT. False means it builds an UPDATE keyed by
    ''' IdRegistroActual.
    ''' </summary>
    Dim mbAddNewFlag As Boolean
    Dim ImporteOriginal As Double = 0

    Private Sub OrdenPagoRetencionGanancias_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only user-initiated closes are checked. GUARDAR arrives with m_cambios=True and
        ' m_confirmar=False, so it skips the prompt and saves. CERRAR arrives with m_cambios=False
        ' and m_cancelar=True, so the close goes ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            If m_cambios Then
                If m_confirmar Then
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes 'GUARDAR CAMBIOS
                            m_guardar = True
                        Case Windows.Forms.DialogResult.No 'NO GUARDAR CAMBIOS
                            m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel 'CANCELAR
                            e.Cancel = True
                    End Select
                Else
                    m_guardar = True
                End If
                If m_guardar Then
                    ' A failed validation or SQL error keeps the dialog open with the typed values
                    ' intact.
                    If Not ACTUALIZAR_REGISTRO() Then e.Cancel = True 'si no actualizo, no cierro el form. 
                End If
            Else
                If Not m_cancelar Then e.Cancel = True
            End If
        End If
    End Sub


    Private Sub OrdenPagoRetencionGanancias_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode 'utilizo la tecla que sea....
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub


    'LOAD DEL FORM
    Private Sub OrdenPagoRetencionGanancias_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The mode comes from the global ModoAddSimple flag. Because the flag is only ever set to
        ' True here, the form starts in modification mode when ModoAddSimple is off.
        If USR_VariablesGlobalesProyecto.ModoAddSimple Then mbAddNewFlag = True
        If mbAddNewFlag = True Then 'AddNewFlag
            Me.Text = Me.Text + " - NUEVO"
            txtImporte.Focus()
        Else  'MODIFICACIÓN
            Me.Text = Me.Text + " - MODIFICACION"
            ' Both fields are read from OP-VALORES by ID_RV = IdRegistroActual.
            txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            txtDetalle.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "DESCRIPCION", USR_VariablesGlobalesProyecto.IdRegistroActual, False)
            ' Assigning the text to a Double converts it, so a non-numeric stored amount would
            ' raise an error here.
            ImporteOriginal = txtImporte.Text
            Me.txtImporte.Select()
        End If
    End Sub

    '*********************************BOTONERA VB. NET
    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' The match is on the exact caption text, so renaming a button breaks its action.
        Select Case e.Button.Caption
            Case "(F11) Ingresar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

    '****************************************************   FUNCIONES   ********************************************************

    'CERRAR EL FORM
    Private Sub CERRAR()
        m_cambios = False
        m_confirmar = False
        m_guardar = False
        m_cancelar = True
        Me.Close()
    End Sub

    'SALVAR REGISTRO
    Private Sub GUARDAR()
        m_cambios = True
        m_confirmar = False
        m_guardar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True after the statement runs. Returns False after a validation message, or after
    ''' any exception, whose message is shown.
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean
        Try
            m_guardar = True

            If txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            ' The text is converted to a number for this comparison, so "0" is rejected.
            ' Non-numeric text throws and ends in the Catch, which returns False.
            If txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    txtImporte.Select()
                    m_guardar = False
                    Return False
                End If
            End If

            Dim cn As New SqlClient.SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
            Dim cm As New SqlClient.SqlCommand

            Dim consulta As String

            If mbAddNewFlag = True Then

                consulta = "insert into [OP-VALORES] ("
                consulta = consulta & "NRO_OP,"
                consulta = consulta & "ID_TPE,"
                consulta = consulta & "DESCRIPCION,"
                consulta = consulta & "CANTIDAD,"
                consulta = consulta & "IMPORTE,"
                consulta = consulta & "ID_MONEDA,"
                consulta = consulta & "COTIZACION,"
                consulta = consulta & "FECHA,"
                consulta = consulta & "ID_BC,"
                consulta = consulta & "TITULAR,"
                consulta = consulta & "NRO_TRAN"
                consulta = consulta & ") values ("

                consulta = consulta & "@NRO_OP" & ","
                ' IdTPE is concatenated into the SQL, and ID_MONEDA is looked up in MONEDAS where
                ' CODIGO is "P".
                consulta = consulta & USR_VariablesGlobalesProyecto.IdTPE & ","
                consulta = consulta & "@DESCRIPCION" & ","
                consulta = consulta & "@CANTIDAD" & ","
                consulta = consulta & "@IMPORTE" & ","
                consulta = consulta & USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "CODIGO", "ID_MONEDA", "P", True) & ","
                consulta = consulta & "1" & "," 'COTIZACION SIEMPRE 1 PARA BANCARIO
                consulta = consulta & "@FECHA" & ","
                consulta = consulta & "14" & "," 'ID_BANCO
                consulta = consulta & "''" & ","
                consulta = consulta & "0" 'NROTRAN
                consulta = consulta & ")"

            Else

                consulta = "update [OP-VALORES] SET "
                consulta = consulta & "[IMPORTE]=@IMPORTE" & ","
                consulta = consulta & "[DESCRIPCION]=@DESCRIPCION"

            End If

            If mbAddNewFlag = True Then
                'nothing
            Else
                ' The WHERE clause is added only for an update, which limits it to the record
                ' being edited.
                consulta = consulta & " WHERE ID_RV=@ID_RV"
            End If

            Try
                cn.Open()
                cm = New SqlClient.SqlCommand(consulta, cn)
                ' Apostrophes are stripped from the description before it is passed as a
                ' parameter.
                cm.Parameters.AddWithValue("@DESCRIPCION", Replace(txtDetalle.Text, "'", ""))
                ' Date and order number are read from OrdenDePago's text boxes, so that form must
                ' be loaded and filled before an insert.
                If mbAddNewFlag = True Then cm.Parameters.AddWithValue("@FECHA", OrdenDePago.txtFecha.Text)
                If mbAddNewFlag = True Then
                    cm.Parameters.AddWithValue("@NRO_OP", OrdenDePago.txtNroOP.Text)
                    cm.Parameters.AddWithValue("@CANTIDAD", SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text))
                    ' IMPORTE is parsed with CDbl and turned back into text before formatting,
                    ' while CANTIDAD formats the text as typed.
                    cm.Parameters.AddWithValue("@IMPORTE", SIS_FuncionesGenerales.FORMATO_IMPORTE(CStr(CDbl(txtImporte.Text))))
                Else
                    cm.Parameters.AddWithValue("@IMPORTE", SIS_FuncionesGenerales.FORMATO_IMPORTE(txtImporte.Text))
                    cm.Parameters.AddWithValue("@ID_RV", USR_VariablesGlobalesProyecto.IdRegistroActual)
                End If
                Dim dr As SqlClient.SqlDataReader
                ' ExecuteReader runs the INSERT or UPDATE. Its reader is never read, and the
                ' Finally block disposes the connection even if the statement fails.
                dr = cm.ExecuteReader()
            Finally
                cn.Dispose()
            End Try

            Return True
        Catch ex As Exception
            ' Errors from both the inner and the outer Try end up here.
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

End Class
