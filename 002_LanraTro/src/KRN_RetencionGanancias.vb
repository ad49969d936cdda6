Imports System.IO
Imports System.IO.File
Imports System.Text

Module KRN_RetencionGanancias
    Dim Archivo As FileStream
    Public Function GUARDAR_RETENCION_COMPROBANTE(ByVal Archivo As String, ByVal Cadena As String)
        Dim NombreArchivo As String = Nothing
        Dim InArchivo As Stream = Nothing
        Dim EscribirArchivo As System.IO.StreamWriter = Nothing
        Dim PATH_ As String = Nothing
        Try
            If Not System.IO.Directory.Exists(PathPRG & "Afip") Then
                System.IO.Directory.CreateDirectory(PathPRG & "Afip")
            End If
            Cursor.Current = Cursors.WaitCursor
            PATH_ = PathPRG & "Afip\" & Archivo & ".txt"
            If System.IO.File.Exists(PATH_) Then
                InArchivo = System.IO.File.Open(PATH_, IO.FileMode.Append)
            Else
                InArchivo = System.IO.File.Create(PATH_)
            End If
            EscribirArchivo = New StreamWriter(InArchivo, System.Text.Encoding.Default)
            EscribirArchivo.WriteLine(Cadena)
            EscribirArchivo.Close()
        Catch ex As Exception
            MsgBox("Error al Guardar la ingormacion en el archivo. " & ex.ToString, MsgBoxStyle.Critical, Application.ProductName)
            If EscribirArchivo IsNot Nothing Then EscribirArchivo.Close()
        End Try

    End Function
    Public Function GENERAR_PERIODO_RETENCIONES_COMPRAS(ByVal Archivo As String) As Boolean
        Try
            Dim consulta As SqlClient.SqlCommand
            Dim Conexion As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
            consulta = New SqlClient.SqlCommand
            Dim Punto As String
            Dim Vector As String
            Conexion.Open()
            consulta = New SqlClient.SqlCommand("Select * FROM [VISTA CP] WHERE PROVEEDOR_B = 1", Conexion)
            Dim registros As SqlClient.SqlDataReader = consulta.ExecuteReader
            Vector = ""
            While registros.Read
                Vector = ""
                Punto = ""
                Select Case registros.Item("TC") & registros.Item("LETRA")

                    Case "FCA"
                        Punto = "01" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NDA"
                        Punto = "02" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NCA"
                        Punto = "03" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "RCA"
                        Punto = "04" '"Factura - Nota de Débito - Nota de Crédito - Recibos"


                    Case "FCB"
                        Punto = "06" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NDB"
                        Punto = "07" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NCB"
                        Punto = "08" '"Factura - Nota de Débito - Nota de Crédito - Recibos"

                    Case "FCC"
                        Punto = "11" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NDC"
                        Punto = "12" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NCC"
                        Punto = "13" '"Factura - Nota de Débito - Nota de Crédito - Recibos"

                    Case "FCM"
                        Punto = "51" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NDM"
                        Punto = "52" '"Factura - Nota de Débito - Nota de Crédito - Recibos"
                    Case "NCM"
                        Punto = "53" '"Factura - Nota de Débito - Nota de Crédito - Recibos"


                    Case "FCEA"
                        Punto = "201" '"Factura Crédito de Entidad A - Nota de Débito de Entidad A - Nota de Crédito de Entidad A"
                    Case "NDEA"
                        Punto = "202" '"Factura Crédito de Entidad A - Nota de Débito de Entidad A - Nota de Crédito de Entidad A"
                    Case "NCEA"
                        Punto = "203" '"Factura Crédito de Entidad A - Nota de Débito de Entidad A - Nota de Crédito de Entidad A"

                    Case "FCEB"
                        Punto = "206" '"Factura Crédito de Entidad B - Nota de Débito de Entidad B - Nota de Crédito de Entidad B"
                    Case "NDEB"
                        Punto = "207" '"Factura Crédito de Entidad B - Nota de Débito de Entidad B - Nota de Crédito de Entidad B"
                    Case "NCEB"
                        Punto = "208" '"Factura Crédito de Entidad B - Nota de Débito de Entidad B - Nota de Crédito de Entidad B"

                    Case "FCEC"
                        Punto = "211" '"Factura Crédito de Entidad C - Nota de Débito de Entidad C - Nota de Crédito de Entidad C"
                    Case "NDEC"
                        Punto = "212" '"Factura Crédito de Entidad C - Nota de Débito de Entidad C - Nota de Crédito de Entidad C"
                    Case "NCEC"
                        Punto = "213" '"Factura Crédito de Entidad C - Nota de Débito de Entidad C - Nota de Crédito de Entidad C"

                End Select
                Vector = Punto
                GUARDAR_RETENCION_COMPROBANTE(Archivo, Vector)
            End While

            Conexion.Close()
            Return True
        Catch
            PROCESAR_ERROR("GENERAR_PERIODO_RETENCIONES_COMPRAS", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
        
    End Function
End Module
