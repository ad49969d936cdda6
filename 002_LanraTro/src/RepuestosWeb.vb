Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The parts published on the LanraTro network (web table REPUESTOS, which the item screens fill
''' through SUBIR_REPUESTO). With RepLanratro True it lists the current publications of the other
''' workshops; otherwise this workshop's own (CODTALLER, the WS variable), whose expiry can be
''' extended through ExtenderVencimientoRepuesto. Publications that expire within a week are gold,
''' expired ones red.
''' </summary>
Public Class RepuestosWeb

    ''' <summary>
    ''' Starts as the local date, but CARGAR_REPUESTOS replaces it with the server date before
    ''' binding the grid, so the colouring and any new expiry count from the server's day.
    ''' </summary>
    Dim Hoy As Date = Date.Today

    Private Sub RepuestosWeb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 reaches the form from any control because KeyPreview is set in the designer.
        If e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

    Private Sub RepuestosWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In network mode the first button of BOTONERA is hidden.
        If RepLanratro Then
            lblMODO.Text = "Repuestos Red LanraTro"
            BOTONERA.Properties.Buttons(0).Visible = False
        Else
            lblMODO.Text = "Mis Repuestos Publicados"
        End If
        CARGAR_REPUESTOS()
    End Sub

    Private Sub CARGAR_REPUESTOS()
        Dim sSQL As String = "SELECT GUID,REPUESTO,CODIGO,INFO_WEB,VALOR_WEB,CODTALLER,FECHA_PUBLICACION,FECHA_VENCIMIENTO FROM REPUESTOS"
        ' Network mode lists other workshops' publications that are still current by the MySQL
        ' server's CURDATE(), sorted by part name; own mode lists all of this workshop's
        ' publications, expired ones included, soonest expiry first.
        If RepLanratro Then
            sSQL &= " WHERE CODTALLER <> @CodTaller AND FECHA_VENCIMIENTO >= CURDATE() ORDER BY REPUESTO"
        Else
            sSQL &= " WHERE CODTALLER = @CodTaller ORDER BY FECHA_VENCIMIENTO"
        End If

        Dim tbl As New DataTable("REPUESTOS")
        Try
            Using cn As New MySql.Data.MySqlClient.MySqlConnection(KRN_MySQLLanratro.CadenaConexionMySQLLanraTro)
                Using cm As New MySql.Data.MySqlClient.MySqlCommand(sSQL, cn)
                    ' The same WS value excludes rows in network mode and selects them in own
                    ' mode.
                    cm.Parameters.AddWithValue("@CodTaller", LEER_VARIABLE("WS"))
                    cn.Open()
                    Using dr As MySql.Data.MySqlClient.MySqlDataReader = cm.ExecuteReader()
                        tbl.Load(dr)
                    End Using
                End Using
            End Using
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' On a MySQL error the message is shown and the empty tbl is still bound, so the grid
            ' clears instead of keeping the old rows.
            XtraMessageBox.Show("No se pudo consultar la Red LanraTro: " & ex.Message, "Repuestos Web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Dim FG As New KRN_FuncionesGenerales.FuncionesGenerales
        ' This is read after the query and before binding, so RowCellStyle, which runs as the grid
        ' paints the new source, already compares against the server date.
        Hoy = FG.DEVOLVER_FECHA_SERVER(False)
        FG = Nothing

        GridControlREPUESTOS.DataSource = tbl
    End Sub

    ''' <summary>
    ''' ExtenderVencimientoRepuesto leaves the days to add from today in ExtenderDiasVencRep: -1 when
    ''' cancelled and 0 when the chosen date is more than 90 days away.
    ''' </summary>
    Private Sub EXTENDER_VENCIMIENTO()
        ' With no focused row, for example on an empty grid, there is nothing to extend.
        If GridViewREPUESTOS.FocusedRowHandle < 0 Then Exit Sub
        Dim IdGuid As String = GridViewREPUESTOS.GetRowCellValue(GridViewREPUESTOS.FocusedRowHandle, "GUID").ToString

        ' Reset before the dialog, so closing it without a choice reads as cancelled.
        ExtenderDiasVencRep = -1
        ExtenderVencimientoRepuesto.ShowDialog()
        ' Disposing the default instance makes the next ShowDialog build a fresh dialog.
        ExtenderVencimientoRepuesto.Dispose()

        If ExtenderDiasVencRep < 0 Then Exit Sub
        If ExtenderDiasVencRep = 0 Then
            XtraMessageBox.Show("El vencimiento de la publicación no puede superar los 90 días.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Try
            Using cn As New MySql.Data.MySqlClient.MySqlConnection(KRN_MySQLLanratro.CadenaConexionMySQLLanraTro)
                ' CODTALLER in the WHERE clause limits the update to this workshop's own row,
                ' whatever the GUID matches.
                Using cm As New MySql.Data.MySqlClient.MySqlCommand("UPDATE REPUESTOS SET FECHA_VENCIMIENTO = @Vencimiento WHERE GUID = @Guid AND CODTALLER = @CodTaller", cn)
                    ' Counts from the server date of the last load: with Hoy on 10/03 and 30 days,
                    ' the new expiry is 09/04.
                    cm.Parameters.AddWithValue("@Vencimiento", Hoy.Date.AddDays(ExtenderDiasVencRep))
                    cm.Parameters.AddWithValue("@Guid", IdGuid)
                    cm.Parameters.AddWithValue("@CodTaller", LEER_VARIABLE("WS"))
                    cn.Open()
                    cm.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As MySql.Data.MySqlClient.MySqlException
            XtraMessageBox.Show("Hubo un error con el sitio web al intentar extender el vencimiento: " & ex.Message, "Repuestos Web", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        ' Reloading also refreshes Hoy, so the colours follow the new expiry.
        CARGAR_REPUESTOS()
    End Sub

    Private Sub GridViewREPUESTOS_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs) Handles GridViewREPUESTOS.RowCellStyle
        Dim View As GridView = TryCast(sender, GridView)
        Dim Vence As Object = View.GetRowCellValue(e.RowHandle, "FECHA_VENCIMIENTO")
        If Vence Is Nothing OrElse IsDBNull(Vence) Then Exit Sub

        ' Only dates are compared: with Hoy on 01/03, an expiry of 28/02 is red, 01/03 to 08/03 is
        ' gold, and 09/03 onwards keeps the default look.
        If CDate(Vence).Date < Hoy.Date Then
            e.Appearance.BackColor = Color.FromArgb(&HC0, 0, 0)
            e.Appearance.ForeColor = Color.WhiteSmoke
        ElseIf CDate(Vence).Date <= Hoy.Date.AddDays(7) Then
            e.Appearance.BackColor = Color.Gold
            e.Appearance.ForeColor = Color.Black
        End If
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatches on the caption text, so these strings must match the button captions set in
        ' the designer.
        Select Case e.Button.Caption
            Case "Extender Vencimiento"
                EXTENDER_VENCIMIENTO()
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
