Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

''' <summary>
''' The budgets and work orders of the vehicle whose ID_VEHICULO is in IdVehiculoViaPre, newest
''' first. A double click opens the budget or the work order, unless that screen is already open
''' (the history is also shown from inside them). Opening one changes IdRegistroActual, which the
''' vehicle screen restores afterwards.
''' </summary>
Public Class HistorialVehiculo

    Dim tbl As New DataTable("Historial")

    Private Sub HistorialVehiculo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 reaches the form from any control because KeyPreview is set in the designer.
        If e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

    Private Sub HistorialVehiculo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVEHICULO.Text = DEVOLUCION_PRIMARIA("VISTA VEHICULOS", "ID_VEHICULO", "PATENTE", IdVehiculoViaPre, False) & "  " & _
                           DEVOLUCION_PRIMARIA("VISTA VEHICULOS", "ID_VEHICULO", "VEHICULO", IdVehiculoViaPre, False)

        tbl.Columns.Add("ID", GetType(Integer))
        tbl.Columns.Add("TIPO", GetType(String))
        tbl.Columns.Add("FECHA", GetType(Date))
        tbl.Columns.Add("REFERENCIA", GetType(String))
        tbl.Columns.Add("ENTIDAD", GetType(String))
        tbl.Columns.Add("SEGURO", GetType(String))
        tbl.Columns.Add("NRO_SINIESTRO", GetType(String))
        tbl.Columns.Add("ESTADO", GetType(String))
        tbl.Columns.Add("TOTAL", GetType(Double))
        GridControlHISTORIAL.DataSource = tbl

        CARGAR_HISTORIAL()
    End Sub

    ''' <summary>
    ''' Reads both lists into tbl; the grid shows them newest first (its sort on FECHA). The vehicle
    ''' is matched on the [PRE] and [OT] tables, the other columns come from their views.
    ''' </summary>
    Private Sub CARGAR_HISTORIAL()
        tbl.Rows.Clear()

        Dim tblPre As DataTable = CONSULTA("Select ID_PRE,FECHA,REFERENCIA,ENTIDAD,SEGURO,NRO_SINIESTRO,ANULADA_B,CERRADO_B,TOTAL from [VISTA PRE] where ID_PRE in (Select ID_PRE from [PRE] where ID_VEHICULO=@ID_VEHICULO)")
        For Each dr As DataRow In tblPre.Rows
            tbl.Rows.Add(dr("ID_PRE"), "Presupuesto", dr("FECHA"), dr("REFERENCIA"), dr("ENTIDAD"), dr("SEGURO"), dr("NRO_SINIESTRO"), ESTADO(dr("ANULADA_B"), dr("CERRADO_B")), dr("TOTAL"))
        Next

        Dim tblOt As DataTable = CONSULTA("Select ID_OT,FECHA,REFERENCIA,ENTIDAD,SEGURO,NRO_SINIESTRO,ANULADA_B,CERRADA_B from [VISTA OT] where ID_OT in (Select ID_OT from [OT] where ID_VEHICULO=@ID_VEHICULO)")
        For Each dr As DataRow In tblOt.Rows
            tbl.Rows.Add(dr("ID_OT"), "Orden de Trabajo", dr("FECHA"), dr("REFERENCIA"), dr("ENTIDAD"), dr("SEGURO"), dr("NRO_SINIESTRO"), ESTADO(dr("ANULADA_B"), dr("CERRADA_B")), DBNull.Value)
        Next
    End Sub

    ''' <summary>
    ''' Runs one of the two history queries for this vehicle. A failure is reported and gives an
    ''' empty table.
    ''' </summary>
    Private Function CONSULTA(ByVal sSQL As String) As DataTable
        Dim Resultado As New DataTable
        Try
            Using oConexion As New SqlConnection(CadenaConexionSQLWindows)
                Using oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_VEHICULO", IdVehiculoViaPre)
                    oDataAdapter.Fill(Resultado)
                End Using
            End Using
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("HistorialVehiculo.CONSULTA", Err.Number, ex.Message, True, False)
        End Try
        Return Resultado
    End Function

    Private Function ESTADO(ByVal Anulada As Object, ByVal Cerrada As Object) As String
        If Not IsDBNull(Anulada) AndAlso CBool(Anulada) Then Return "Anulado"
        If Not IsDBNull(Cerrada) AndAlso CBool(Cerrada) Then Return "Cerrado"
        Return "Abierto"
    End Function

    ''' <summary>
    ''' Opens the budget or the work order under its record lock, as the grid lists do, and reloads
    ''' the history after it closes.
    ''' </summary>
    Private Sub GridControlHISTORIAL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControlHISTORIAL.DoubleClick
        Dim info As GridHitInfo = GridViewHISTORIAL.CalcHitInfo(GridControlHISTORIAL.PointToClient(Control.MousePosition))
        If info.RowHandle < 0 Then Exit Sub
        If GridViewHISTORIAL.FocusedRowHandle < 0 Then Exit Sub

        Dim Id As String = GridViewHISTORIAL.GetRowCellValue(GridViewHISTORIAL.FocusedRowHandle, "ID").ToString
        Dim EsPresupuesto As Boolean = (GridViewHISTORIAL.GetRowCellValue(GridViewHISTORIAL.FocusedRowHandle, "TIPO").ToString = "Presupuesto")
        Dim Tabla As String = If(EsPresupuesto, "PRE", "OT")

        ' The screen the history was opened from cannot be opened a second time.
        If EsPresupuesto AndAlso EstaAbierto(Presupuestos) Then Exit Sub
        If Not EsPresupuesto AndAlso EstaAbierto(OrdenTrabajo) Then Exit Sub

        If REGISTRO_BLOQUEADO(Tabla, Id) Then
            XtraMessageBox.Show("El registro actual se encuentra bloqueado por otro usuario, inténtelo nuevamente.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        INGRESAR_BLOQUEO(Tabla, Id)
        mbModoConsulta = False
        EsProveedor = False
        ModoAddSimple = False
        IdRegistroActual = Id

        Me.Opacity = 0.5
        If EsPresupuesto Then
            Presupuestos.Dispose()
            Presupuestos.ShowDialog()
            Presupuestos.Dispose()
        Else
            OrdenTrabajo.Dispose()
            OrdenTrabajo.ShowDialog()
            OrdenTrabajo.Dispose()
        End If
        Me.Opacity = 1
        BORRAR_BLOQUEO(Tabla, Id)

        CARGAR_HISTORIAL()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
