Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' Records the C.A.I. of the voucher msIdCP, which ComprobantesItem has just printed on the
''' fiscal printer with letter A or M. The CAI that EmpresasCAI holds for the voucher's type,
''' letter, point of sale and number range is offered first. The caller does not dispose the form,
''' so the voucher is read each time it is shown.
''' </summary>
Public Class IngresoCAI

    Private m_cancelar As Boolean = False

    Public Sub New()
        InitializeComponent()
        DevExpress.Skins.SkinManager.EnableFormSkins()
    End Sub

    Private Sub IngresoCAI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If m_cancelar = False AndAlso e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
    End Sub

    Private Sub IngresoCAI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F11
                GUARDAR()
            Case Keys.F12
                CERRAR()
        End Select
    End Sub

    Private Sub IngresoCAI_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then CARGAR_COMPROBANTE()
    End Sub

    Private Sub CARGAR_COMPROBANTE()

        m_cancelar = False
        lblComprobante.Text = "..."
        txtCAI.Text = ""

        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            cn.Open()
            Dim cmd As New SqlCommand("Select REFERENCIA,TC,LETRA,TALONARIO,NRO,FECHA from [VISTA CP] where ID_CP=@ID_CP", cn)
            cmd.Parameters.AddWithValue("@ID_CP", CInt(USR_VariablesGlobalesProyecto.msIdCP))
            Dim da As New SqlDataAdapter(cmd)
            Dim dt As New DataTable
            da.Fill(dt)

            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                lblComprobante.Text = dr("REFERENCIA").ToString

                ' Same match as ComprobantesItem.CONTROL_CAI: the company's CAI for this type, letter
                ' and point of sale whose range holds the number and which has not expired.
                cmd = New SqlCommand("Select CAI from [EMPRESAS-CAI] where REFERENCIA=@REFERENCIA and TIPO=@TIPO and LETRA=@LETRA and TALONARIO=@TALONARIO " & _
                                     "and DESDE<=@NRO and HASTA>=@NRO and VENCIMIENTO>=@FECHA", cn)
                cmd.Parameters.AddWithValue("@REFERENCIA", USR_VariablesGlobalesProyecto.msCuitEmpresa & "")
                cmd.Parameters.AddWithValue("@TIPO", dr("TC").ToString)
                cmd.Parameters.AddWithValue("@LETRA", dr("LETRA").ToString)
                cmd.Parameters.AddWithValue("@TALONARIO", CInt(dr("TALONARIO")))
                cmd.Parameters.AddWithValue("@NRO", CInt(dr("NRO")))
                cmd.Parameters.AddWithValue("@FECHA", CDate(dr("FECHA")))
                Dim CAI As Object = cmd.ExecuteScalar()
                If CAI IsNot Nothing AndAlso Not IsDBNull(CAI) Then txtCAI.Text = CAI.ToString
            End If
            cn.Close()
        Catch ex As Exception
            cn.Close()
            PROCESAR_ERROR("CARGAR_COMPROBANTE", Err.Number, ex.Message, True, False)
        End Try

        txtCAI.Select()

    End Sub

    ''' <summary>
    ''' A CAI has 14 digits, as EmpresasCAI requires; the voucher keeps it in [CP].CAI.
    ''' </summary>
    Private Sub GUARDAR()

        If txtCAI.Text.Length <> 14 Then
            XtraMessageBox.Show("El CAI está incompleto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCAI.Select()
            Exit Sub
        End If

        Dim cn As New SqlConnection(USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows)
        Try
            cn.Open()
            Dim cmd As New SqlCommand("update [CP] set CAI=@CAI where ID_CP=@ID_CP", cn)
            cmd.Parameters.AddWithValue("@CAI", txtCAI.Text)
            cmd.Parameters.AddWithValue("@ID_CP", CInt(USR_VariablesGlobalesProyecto.msIdCP))
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            cn.Close()
            PROCESAR_ERROR("GUARDAR", Err.Number, ex.Message, True, False)
            Exit Sub
        End Try

        CERRAR()

    End Sub

    Private Sub CERRAR()
        m_cancelar = True
        Me.Close()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F11) Guardar y Cerrar"
                GUARDAR()
            Case "(F12) Salir"
                CERRAR()
        End Select
    End Sub

End Class
