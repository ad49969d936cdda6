Imports System.Data.SqlClient

''' <summary>
''' The follow-up of one part ordered for a work order: the work order number is in
''' msOtRepuestoSeg and the article in msOtRepuestoSegIdArticulo. It shows the part as ordered and
''' received, and its movements in [OT-REPUESTOS-SEG], oldest first.
''' </summary>
Public Class SeguimientoRepuesto

    Dim tbl As New DataTable("OT-REPUESTOS-SEG")

    Private Sub SeguimientoRepuesto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 reaches the form from any control because KeyPreview is set in the designer.
        If e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

    Private Sub SeguimientoRepuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbl.Columns.Add("ID_ORS", GetType(Integer))
        tbl.Columns.Add("FECHA", GetType(Date))
        tbl.Columns.Add("DETALLE", GetType(String))
        tbl.Columns.Add("CANTIDAD", GetType(Double))
        tbl.Columns.Add("FECHA_PROMESA", GetType(Date))
        tbl.Columns.Add("USUARIO", GetType(String))
        GridControlSEG.DataSource = tbl

        Dim Repuesto As DataTable = CONSULTA("Select ID_OR,REFERENCIA,CODIGO,DESCRIPCION,PROVEEDOR,FECHA_PEDIDO,FECHA_PROMESA,CANT_PEDIDA,CANT_RECIBIDA,FECHA_RECEPCION from [VISTA OT-REPUESTOS] where NRO_OT=@NRO_OT and ID_ARTICULO=@ID_ARTICULO", _
                                             "@NRO_OT", msOtRepuestoSeg, "@ID_ARTICULO", msOtRepuestoSegIdArticulo)
        If Repuesto.Rows.Count = 0 Then
            lblOT.Text = MASCARA_CEROS(msOtRepuestoSeg, 8)
            lblARTICULO.Text = "El repuesto no tiene seguimiento."
            Exit Sub
        End If

        Dim dr As DataRow = Repuesto.Rows(0)
        lblOT.Text = dr("REFERENCIA").ToString
        lblARTICULO.Text = dr("CODIGO").ToString & "  " & dr("DESCRIPCION").ToString
        lblPROVEEDOR.Text = dr("PROVEEDOR").ToString
        lblCANTIDADES.Text = Format(CDbl(dr("CANT_PEDIDA")), "0.##") & " el " & Format(dr("FECHA_PEDIDO"), "dd/MM/yyyy") & _
                             ", prometido para el " & Format(dr("FECHA_PROMESA"), "dd/MM/yyyy") & _
                             ", recibido " & Format(CDbl(dr("CANT_RECIBIDA")), "0.##")

        For Each Movimiento As DataRow In CONSULTA("Select ID_ORS,FECHA,DETALLE,CANTIDAD,FECHA_PROMESA,USUARIO from [OT-REPUESTOS-SEG] where ID_OR=@ID_OR order by FECHA", "@ID_OR", dr("ID_OR")).Rows
            tbl.Rows.Add(Movimiento("ID_ORS"), Movimiento("FECHA"), Movimiento("DETALLE"), Movimiento("CANTIDAD"), Movimiento("FECHA_PROMESA"), Movimiento("USUARIO"))
        Next
    End Sub

    ''' <summary>
    ''' Runs a query with parameters given as name, value pairs. A failure is reported and gives an
    ''' empty table.
    ''' </summary>
    Private Function CONSULTA(ByVal sSQL As String, ByVal ParamArray NombresValores() As Object) As DataTable
        Dim Resultado As New DataTable
        Try
            Using oConexion As New SqlConnection(CadenaConexionSQLWindows)
                Using oDataAdapter As New SqlDataAdapter(sSQL, oConexion)
                    For i As Integer = 0 To NombresValores.Length - 2 Step 2
                        oDataAdapter.SelectCommand.Parameters.AddWithValue(CStr(NombresValores(i)), If(NombresValores(i + 1), DBNull.Value))
                    Next
                    oDataAdapter.Fill(Resultado)
                End Using
            End Using
        Catch ex As Exception
            KRN_ManejoDeErrores.PROCESAR_ERROR("SeguimientoRepuesto.CONSULTA", Err.Number, ex.Message, True, False)
        End Try
        Return Resultado
    End Function

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        Select Case e.Button.Caption
            Case "(F12) Salir"
                Me.Close()
        End Select
    End Sub
End Class
