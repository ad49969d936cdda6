Imports System.Data.SqlClient

''' <summary>
''' One online inspection request of [INSPECCIONES], whose ID_INS the inspections list passes in
''' KRN_Seguimientos.msRefSeg: the interested party, the insurer and the vehicle. The user marks it
''' as quoted (PRESUPUESTADA).
''' </summary>
Public Class Inspecciones

    Private Sub Inspecciones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The keys reach the form from any control because KeyPreview is set in the designer.
        Select Case e.KeyCode
            ' GUARDAR closes the form only when the update succeeds, so a failed F11 leaves it
            ' open.
            Case Keys.F11 : GUARDAR()
            Case Keys.F12 : Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The row is read once, by the ID_INS in msRefSeg. GrillaPanel sets it only when a row is
    ''' focused, so otherwise the request shown is the one read before.
    ''' </summary>
    Private Sub Inspecciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tbl As New DataTable
        Try
            Using oConexion As New SqlConnection(CadenaConexionSQLWindows)
                Using oDataAdapter As New SqlDataAdapter("Select ID_INS,PRESUPUESTADA,FECHA_INS,FECHA_RECEP,REFERENCIA,PATENTE,INTERESADO,DOMICILIO,TELEFONOS,EMAIL,SEGURO,OTRO_SEGURO,MARCA,MODELO,VERSION,ANIO,KMS,COLOR from [INSPECCIONES] where ID_INS=@ID_INS", oConexion)
                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_INS", KRN_Seguimientos.msRefSeg)
                    oDataAdapter.Fill(tbl)
                End Using
            End Using
        Catch ex As Exception
            ' A failed read is reported here and leaves tbl empty, so the check below keeps every
            ' field blank.
            KRN_ManejoDeErrores.PROCESAR_ERROR("Inspecciones_Load", Err.Number, ex.Message, True, False)
        End Try
        ' With no row, the form stays open with empty fields and an unchecked box, and saving for
        ' an id with no row updates nothing.
        If tbl.Rows.Count = 0 Then Exit Sub

        Dim dr As DataRow = tbl.Rows(0)
        txtReferencia.Text = dr("REFERENCIA").ToString
        txtPatente.Text = dr("PATENTE").ToString
        ' FORMATEAR shows a NULL date as empty text instead of passing DBNull to Format.
        txtFechaSolicitud.Text = FORMATEAR(dr("FECHA_INS"), "dd/MM/yyyy HH:mm")
        txtFechaRecepcion.Text = FORMATEAR(dr("FECHA_RECEP"), "dd/MM/yyyy HH:mm")
        txtInteresado.Text = dr("INTERESADO").ToString
        txtDomicilio.Text = dr("DOMICILIO").ToString
        txtTelefonos.Text = dr("TELEFONOS").ToString
        txtEmail.Text = dr("EMAIL").ToString
        txtSeguro.Text = dr("SEGURO").ToString
        txtOtroSeguro.Text = dr("OTRO_SEGURO").ToString
        txtMarca.Text = dr("MARCA").ToString
        txtModelo.Text = dr("MODELO").ToString
        txtVersion.Text = dr("VERSION").ToString
        txtAnio.Text = dr("ANIO").ToString
        txtKms.Text = dr("KMS").ToString
        txtColor.Text = dr("COLOR").ToString
        ' NULL or 0 leaves the box unchecked, and any other number checks it. For example, a
        ' stored 2 shows as checked and GUARDAR writes it back as 1.
        CheckEditPRESUPUESTADA.Checked = (Not IsDBNull(dr("PRESUPUESTADA")) AndAlso CInt(dr("PRESUPUESTADA")) <> 0)
    End Sub

    Private Function FORMATEAR(ByVal Valor As Object, ByVal Formato As String) As String
        If IsDBNull(Valor) Then Return ""
        Return Format(Valor, Formato)
    End Function

    Private Sub GUARDAR()
        Try
            Using cnn As New SqlConnection(CadenaConexionSQLWindows)
                Using cmd As New SqlCommand("update [INSPECCIONES] set PRESUPUESTADA=@PRESUPUESTADA where ID_INS=@ID_INS", cnn)
                    ' Only PRESUPUESTADA is written back. Edits to the other fields shown are not
                    ' saved.
                    cmd.Parameters.AddWithValue("@PRESUPUESTADA", If(CheckEditPRESUPUESTADA.Checked, 1, 0))
                    cmd.Parameters.AddWithValue("@ID_INS", KRN_Seguimientos.msRefSeg)
                    cnn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("Inspecciones.GUARDAR", Err.Number, ex.Message, True, False)
            ' On failure the form stays open, so the user can retry or leave with F12.
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
