' Inserts or edits one amount-and-description row in the [OP-VALORES] table. Load picks new or
' edit mode and, when editing, fills the text boxes from the row identified by IdRegistroActual.
' The F11/F12 keys and the toolbar buttons only set the shared flags and call Close. FormClosing
' reads those flags to decide whether to call ACTUALIZAR_REGISTRO, which validates and writes the
' row. A failed write cancels the close, so the form stays open for correction.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports System.Data.DataSet
Imports LanraTro.USR_FuncionesGenerales
Imports LanraTro.USR_SQL
Imports LanraTro.SIS_FuncionesGenerales

Public Class OrdenPagoRetencionIva

#Region "Variables Locales"

    ''' <summary>
    ''' When True, closing with pending changes asks the user whether to save; GUARDAR and CERRAR
    ''' set it False to skip the question.
    ''' </summary>
    Private m_confirmar As Boolean = True
    ''' <summary>
    ''' Marks that there is something to save; FormClosing only considers saving while it is True.
    ''' </summary>
    Private m_cambios As Boolean = False
    ''' <summary>
    ''' When True after the confirmation step, FormClosing calls ACTUALIZAR_REGISTRO.
    ''' </summary>
    Private m_guardar As Boolean = False
    ''' <summary>
    ''' Set only by CERRAR; lets the form close without pending changes and without writing.
    ''' </summary>
    Private m_cancelar As Boolean = False
    Private mbAddNewFlag As Boolean 'flag based upon ADDNEW button
    Private ImporteOriginal As Double = 0.0

#End Region


#Region "Sub Cerrar Formularios"

    Private Sub OrdenPagoRetencionIva_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The flag checks run only for a UserClosing reason; closes for any other reason pass
        ' unchecked.
        If e.CloseReason = CloseReason.UserClosing Then
            'usuario cerro el formulario
            '---------------------------
            If Me.m_cambios = True Then
                '*****************************************************************************************************************
                'cambios realizados
                If Me.m_confirmar = True Then
                    ' Yes saves, No closes without saving, and Cancel keeps the form open.
                    Select Case XtraMessageBox.Show("¿Desea guardar los cambios?", "Validación", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case Windows.Forms.DialogResult.Yes
                            Me.m_guardar = True
                        Case Windows.Forms.DialogResult.No
                            Me.m_guardar = False
                        Case Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                        Case Else
                    End Select

                Else
                    ' With confirmation switched off, as GUARDAR leaves it, the save happens
                    ' without asking.
                    Me.m_guardar = True

                End If

                '*****************************************************************************************************************
                If Me.m_guardar = True Then
                    ' A validation failure or database error keeps the form open with the entered
                    ' data intact.
                    If (Me.ACTUALIZAR_REGISTRO()) = False Then
                        e.Cancel = True
                    End If
                End If
            ElseIf Me.m_cancelar = False Then
                ' With no pending changes and no CERRAR call, a user close is refused.
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region "Sub de Eventos de Teclado"

    Private Sub OrdenPagoRetencionIva_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F11 and F12 do the same as the two toolbar buttons.
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F11
                Me.GUARDAR()
            Case Windows.Forms.Keys.F12
                Me.CERRAR()
        End Select
    End Sub

#End Region

#Region "Sub Seleccionar Controles"

    Private Sub OrdenPagoRetencionIva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ModoAddSimple forces new mode; otherwise mbAddNewFlag keeps its prior value, which
        ' defaults to False, meaning edit.
        If ModoAddSimple = True Then
            mbAddNewFlag = True
        End If
        If (mbAddNewFlag) Then

            ' en caso de ALTA
            '-----------------
            Me.Text = Me.Text + " - NUEVO"
            Me.txtImporte.Focus()

        Else

            ' en caso de EDICION
            '-------------------
            Me.Text = Me.Text + " - MODIFICACION"

            ' Both fields come from the [OP-VALORES] row whose ID_RV equals IdRegistroActual.
            Me.txtImporte.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "IMPORTE", IdRegistroActual, False)
            Me.txtDetalle.Text = USR_SQL.DEVOLUCION_PRIMARIA("OP-VALORES", "ID_RV", "DESCRIPCION", IdRegistroActual, False)
            Me.ImporteOriginal = Me.txtImporte.Text

            Me.txtImporte.Select()
        End If
    End Sub
#End Region

#Region "Sub de Ejecucion de Botones"

    Private Sub BOTONERA_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch matches the exact caption text, so changing a button caption stops its action.
        Select Case e.Button.Caption

            Case "(F11) Ingresar y Cerrar"
                Me.GUARDAR()
            Case "(F12) Salir"
                Me.CERRAR()

        End Select
    End Sub

    ''' <summary>
    ''' Clears every save flag and sets m_cancelar, so FormClosing lets the form close without
    ''' writing.
    ''' </summary>
    Private Sub CERRAR()
        Me.m_cambios = False
        Me.m_confirmar = False
        Me.m_guardar = False
        Me.m_cancelar = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks changes and turns off confirmation, so FormClosing goes straight to
    ''' ACTUALIZAR_REGISTRO.
    ''' </summary>
    Private Sub GUARDAR()
        Me.m_cambios = True
        Me.m_confirmar = False
        Me.m_guardar = True
        Me.Close()
    End Sub

#End Region

#Region "Sub de Actualización de Registro"

    ''' <summary>
    ''' Returns True once the statement has run, and False after a rejected amount or any exception
    ''' (whose message is shown).
    ''' </summary>
    Private Function ACTUALIZAR_REGISTRO() As Boolean

        Dim sqlquery As String
        Dim dr As SqlDataReader
        Dim sCnn As SqlConnection = Nothing
        Dim sCmd As SqlCommand = Nothing

        Try
            Me.m_guardar = True

            ' The empty-text check comes first so the numeric comparison below never sees an empty
            ' string.
            If Me.txtImporte.Text = "" Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Me.txtImporte.Select()
                    Me.m_guardar = False
                    Return False
                End If
            End If
            ' Comparing the text with 0 converts it to a number: "0" is rejected, while
            ' non-numeric text throws and ends in the Catch, returning False.
            If Me.txtImporte.Text = 0 Then
                If XtraMessageBox.Show("La cifra ingresada no es un importe válido.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    Me.txtImporte.Select()
                    Me.m_guardar = False
                    Return False
                End If
            End If

            sCnn = New SqlConnection(CadenaConexionSQLWindows)
            sCmd = New SqlCommand()

            ' New rows take the entered amount, the currency whose MONEDAS CODIGO is "P", and
            ' fixed values: COTIZACION 1, ID_BC 14, empty TITULAR and NRO_TRAN 0.
            If (mbAddNewFlag) Then
                sqlquery = "insert into [OP-VALORES] ("
                sqlquery += "NRO_OP,"
                sqlquery += "ID_TPE,"
                sqlquery += "DESCRIPCION,"
                sqlquery += "CANTIDAD,"
                sqlquery += "IMPORTE,"
                sqlquery += "ID_MONEDA,"
                sqlquery += "COTIZACION,"
                sqlquery += "FECHA,"
                sqlquery += "ID_BC,"
                sqlquery += "TITULAR,"
                sqlquery += "NRO_TRAN"
                sqlquery += ") values ("
                sqlquery += "@NRO_OP,"
                sqlquery += IdTPE + ","
                sqlquery += "@DESCRIPCION,"
                ' CANTIDAD receives the same formatted amount as IMPORTE.
                sqlquery += FORMATO_IMPORTE(Me.txtImporte.Text) + ","
                sqlquery += FORMATO_IMPORTE(CDbl(Me.txtImporte.Text)) + ","
                sqlquery += USR_SQL.DEVOLUCION_PRIMARIA("MONEDAS", "CODIGO", "ID_MONEDA", "P", True) + ","
                sqlquery += "1,"
                sqlquery += "@FECHA,"
                sqlquery += "14,"
                sqlquery += "'',"
                sqlquery += "0"
                sqlquery += ")"
            Else

                ' Editing changes only IMPORTE and DESCRIPCION; every other column keeps its
                ' stored value.
                sqlquery = "update [OP-VALORES] SET "
                sqlquery += "[IMPORTE]=" + FORMATO_IMPORTE(Me.txtImporte.Text) + ","
                sqlquery += "[DESCRIPCION]=@DESCRIPCION"

            End If

            If (mbAddNewFlag) Then
            Else

                ' The WHERE clause is added only when editing, so the update touches just the row
                ' with IdRegistroActual.
                sqlquery += " WHERE ID_RV=@ID_RV"

            End If

            sCnn.Open()
            sCmd = New SqlCommand(sqlquery, sCnn)
            ' Single quotes are removed from the description before it is bound as a parameter.
            sCmd.Parameters.AddWithValue("@DESCRIPCION", Replace(txtDetalle.Text, "'", ""))
            If (mbAddNewFlag) Then
                ' The order number and date are read from the text boxes of the OrdenDePago form.
                sCmd.Parameters.AddWithValue("@NRO_OP", OrdenDePago.txtNroOP.Text)
                sCmd.Parameters.AddWithValue("@FECHA", OrdenDePago.txtFecha.Text)
            Else
                sCmd.Parameters.AddWithValue("@ID_RV", IdRegistroActual)
            End If
            ' Executing the command performs the insert or update.
            dr = sCmd.ExecuteReader
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, "error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' The command is disposed and the connection closed on success, on validation exit and
            ' on exceptions alike.
            If sCmd IsNot Nothing Then sCmd.Dispose()
            If sCnn IsNot Nothing Then sCnn.Close()
        End Try

    End Function

#End Region


End Class
