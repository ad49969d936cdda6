Imports System.Data.SqlClient

''' <summary>
''' Own cheques ([VISTA VP], TIPO 'C') of one own bank account, by state: pending, debited,
''' rejected, voided or all, optionally within a range of due dates.
''' </summary>
Public Class ValoresPropios

    Private Campos() As String = {"ID", "FECHA_EMISION", "FECHA_VTO", "BANCO", "NRO_COMPROBANTE", "ENTREGADOA", "IMPORTE", "REFERENCIA", "FECHA_DEPOSITO", "FECHA_RECHAZO", "OBSERVACIONES"}
    Dim tbl As New DataTable("Valores Propios")
    Dim tblBP As New DataTable("BP")
    ''' <summary>
    ''' Stays False while Load sets the account and the default state, so those changes do not
    ''' query.
    ''' </summary>
    Dim Cargado As Boolean = False

    Private Sub ValoresPropios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 reaches the form from any control because KeyPreview is set in the designer.
        If e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

    Private Sub ValoresPropios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first own account is chosen, as in the other screens that list the cheques of an
        ' account.
        KRN_FuncionesComboBox.CARGAR_COMBOBOX(tblBP, GridLookUpEditBP, "VISTA BANCO-CUENTA-PROPIAS", "ID_BC", "BANCO_COMPLETO", "Banco - Cuentas Propias", False, False)
        GridControlCHEQUES.DataSource = CreateDataTable(False)
        RadioGroupESTADO.SelectedIndex = 0
        Cargado = True
        CreateDataTable(True)
    End Sub

    ''' <summary>
    ''' With Refrescar False it only adds the columns, so it runs once with False. The states follow
    ''' what the payment and bank screens write on [VP]: DEPOSITADO_B and FECHA_DEPOSITO when the
    ''' cheque is debited, FECHA_RECHAZO when it is rejected (01/01/1900 means not) and ANULADO_B
    ''' when its payment order is voided.
    ''' </summary>
    Function CreateDataTable(ByVal Refrescar As Boolean) As DataTable
        If Not Refrescar Then
            tbl.Columns.Add(Campos(0), GetType(Integer))
            tbl.Columns.Add(Campos(1), GetType(Date))
            tbl.Columns.Add(Campos(2), GetType(Date))
            tbl.Columns.Add(Campos(3), GetType(String))
            tbl.Columns.Add(Campos(4), GetType(String))
            tbl.Columns.Add(Campos(5), GetType(String))
            tbl.Columns.Add(Campos(6), GetType(Double))
            tbl.Columns.Add(Campos(7), GetType(String))
            tbl.Columns.Add(Campos(8), GetType(Date))
            tbl.Columns.Add(Campos(9), GetType(Date))
            tbl.Columns.Add(Campos(10), GetType(String))
            Return tbl
        End If

        tbl.Rows.Clear()

        Dim sSQL As String = "Select " & String.Join(",", Campos) & " from [VISTA VP] where TIPO='C' and ID_BP=@ID_BP"
        Select Case RadioGroupESTADO.SelectedIndex
            Case 0 'Pendientes
                sSQL &= " and DEPOSITADO_B <> 1 and ANULADO_B <> 1 and FECHA_RECHAZO = @NULA"
            Case 1 'Debitados
                sSQL &= " and DEPOSITADO_B = 1"
            Case 2 'Rechazados
                sSQL &= " and FECHA_RECHAZO <> @NULA"
            Case 3 'Anulados
                sSQL &= " and ANULADO_B = 1"
        End Select
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            sSQL &= " and FECHA_VTO >= @DESDE and FECHA_VTO <= @HASTA"
        End If
        sSQL &= " order by FECHA_VTO"

        Dim oConexion As New SqlConnection(CadenaConexionSQLWindows)
        Dim oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
        Dim oDataSet As New DataSet("consulta")
        ' With no account chosen, ID_BP is compared to NULL, which matches no row.
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@ID_BP", If(GridLookUpEditBP.EditValue, DBNull.Value))
        oDataAdapter.SelectCommand.Parameters.AddWithValue("@NULA", New Date(1900, 1, 1))
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@DESDE", txtDesde.DateTime.Date)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@HASTA", txtHasta.DateTime.Date)
        End If

        Dim Total As Double = 0
        Try
            Try
                oConexion.Open()
            Catch ex As Exception
                ' A failed open is reported, and the grid stays empty.
                KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try
            If oConexion.State = ConnectionState.Open Then
                Try
                    oDataAdapter.Fill(oDataSet, "consulta")
                    oConexion.Close()
                    For Each dr As DataRow In oDataSet.Tables("consulta").Rows
                        tbl.Rows.Add(CreateRow(dr))
                        Total += CDbl(dr("IMPORTE"))
                    Next
                Catch ex As Exception
                    KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If
            oDataSet.Dispose()
            oDataAdapter.Dispose()
            oConexion.Dispose()
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try

        lblTOTAL.Text = "Total: " & Format(Total, "##,##0.00")
        Return tbl
    End Function

    ''' <summary>
    ''' Values follow Campos, the same order as the columns added in CreateDataTable.
    ''' </summary>
    Function CreateRow(ByVal dr As DataRow) As Object()
        Dim fila(Campos.Length - 1) As Object
        For i As Integer = 0 To Campos.Length - 1
            fila(i) = dr(Campos(i))
        Next
        Return fila
    End Function

    Private Sub RadioGroupESTADO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupESTADO.SelectedIndexChanged
        If Cargado Then CreateDataTable(True)
    End Sub

    Private Sub GridLookUpEditBP_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLookUpEditBP.EditValueChanged
        If Cargado Then CreateDataTable(True)
    End Sub

    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        ' The filter needs both dates or neither; one date alone, or Hasta before Desde, is
        ' rejected.
        If txtDesde.Text <> "" And txtHasta.Text <> "" Then
            If txtHasta.DateTime < txtDesde.DateTime Then
                DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtDesde.Select()
                Exit Sub
            End If
        ElseIf txtDesde.Text <> "" Or txtHasta.Text <> "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("El rango de fechas es incorrecto.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDesde.Select()
            Exit Sub
        End If
        CreateDataTable(True)
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
