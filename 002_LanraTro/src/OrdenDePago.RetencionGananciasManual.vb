' Adds one preset row to the [OP-VALORES] table for the payment order being created, then
' refreshes the form's values data and balance. Only the order number and date come from the form.
' Every other column is written into the SQL text as a fixed value.
Imports DevExpress.XtraBars.Docking
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class OrdenDePago
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declaraciones"

#End Region

#Region "Valores a PAGAR"
    Private Sub GENERO_RETENCION_EN_VALORES_GANANCIAS_MANUEL_2() 'SOLO EN CUENTA CORRIENTE O DEPOSITO

        ' Only a new order gets the insert. The two refresh calls at the end run either way, so an
        ' existing order is only refreshed.
        If mbAddNewFlag = True Then

            Dim bSQL As SqlCommand
            Dim cnn As New SqlConnection(CadenaConexionSQLWindows)
            bSQL = New SqlCommand

            ' Each call builds an identical row apart from @NRO_OP and @FECHA. Calling it twice
            ' for the same order inserts a duplicate.
            Dim SQLNewInsert As String = "insert into [OP-VALORES] ("
            SQLNewInsert += "NRO_OP,"
            SQLNewInsert += "ID_TPE,"
            SQLNewInsert += "DESCRIPCION,"
            SQLNewInsert += "CANTIDAD,"
            SQLNewInsert += "IMPORTE,"
            SQLNewInsert += "ID_MONEDA,"
            SQLNewInsert += "COTIZACION,"
            SQLNewInsert += "FECHA,"
            SQLNewInsert += "ID_BC,"
            SQLNewInsert += "TITULAR,"
            SQLNewInsert += "NRO_TRAN"
            SQLNewInsert += ") values ("
            SQLNewInsert += "@NRO_OP,"
            SQLNewInsert += "13,"
            SQLNewInsert += "'Correspondiente a FC M 0001 - 00000049 - MONEDA PESOS',"
            ' The amount is written as a numeric literal so it reads as 1246.12 under any culture.
            SQLNewInsert += FORMATO_IMPORTE(1246.12) & ","
            ' The same figure fills both CANTIDAD and IMPORTE.
            SQLNewInsert += FORMATO_IMPORTE(1246.12) & ","
            ' Currency 1 with rate 1.
            SQLNewInsert += 1 & ","
            SQLNewInsert += 1 & ","
            SQLNewInsert += "@FECHA,"
            'en la cuenta del proveedor
            SQLNewInsert += 14 & ","
            SQLNewInsert += "'',"
            SQLNewInsert += "0"
            SQLNewInsert += ")"

            Try
                cnn.Open()

                bSQL = New SqlCommand(SQLNewInsert, cnn)
                bSQL.Parameters.AddWithValue("@NRO_OP", txtNroOP.Text)
                bSQL.Parameters.AddWithValue("@FECHA", txtFecha.Text)
                Dim SQLReader As SqlDataReader = bSQL.ExecuteReader
            Finally
                ' Cleanup runs even if the insert throws. The exception still propagates, so the
                ' refresh calls below are skipped.
                bSQL.Dispose()
                cnn.Close()
            End Try

        End If

        ' The refresh runs after the connection is closed, so the table is rebuilt with the row
        ' already stored.
        CreateDataTableVALORES(True)
        ACTUALIZAR_SALDO_VALORES()

    End Sub

#End Region

End Class
