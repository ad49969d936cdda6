' Exports the perceptions and retentions of a date range from SQL views into two text files, with
' one line per voucher. Each GENERAR function builds a file name from the company CUIT, the period
' and Modo, and deletes any earlier file of that name. It then sets the shared path fic and reads
' the view row by row. For each row it fills a module-level structure with formatted text and
' calls the matching REGISTRAR function, which appends that structure as one line. The REGISTRAR
' functions rely on fic and the structure being set before each call.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Math
Imports System.IO

Module KRN_IB

    'Module variables

    Private NombreFicRet As String = ""
    Private NombreFicPer As String = ""
   
    ''' <summary>
    ''' The fields hold text that the generator has already formatted and padded. REGISTRAR joins
    ''' them with no separators, so the field widths alone fix the columns of the line.
    ''' </summary>
    Structure ComprobanteRet
        Dim NroCuit As String
        Dim Fecha As String
        Dim Sucursal As String
        Dim NroRetencion As String
        Dim Retenido As String
    End Structure


    Structure ComprobantePer
        Dim NroCuit As String
        Dim Fecha As String
        Dim TipoComprobante As String
        Dim LetraComprobante As String
        Dim Sucursal As String
        Dim NroComprobante As String
        Dim MontoImponible As String
        Dim MontoPercepcion As String
       
    End Structure

    ''' <summary>
    ''' Full path of the file now being written. Each generator sets it before its loop, and both
    ''' REGISTRAR functions read it on every call.
    ''' </summary>
    Public fic As String
    Public mComprobanteRet As ComprobanteRet
    Public mComprobantePer As ComprobantePer

    ''' <summary>
    ''' Any deletion error, including a file that does not exist yet, is caught and dropped, so the
    ''' first export of a period goes ahead.
    ''' </summary>
    Public Sub EliminarArchivoIBRetenciones()
        Try
            My.Computer.FileSystem.DeleteFile((PathPRG & NombreFicRet), FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
        Catch xEx As Exception
            Err.Clear()
        End Try
    End Sub
    Public Sub EliminarArchivoIBPercepciones()
        Try
            My.Computer.FileSystem.DeleteFile((PathPRG & NombreFicPer), FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
        Catch xEx As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Joins the fields of mComprobantePer in declaration order and adds a literal "A". The file is
    ''' opened in append mode with code page 1252 and closed again for each line, so lines already
    ''' written stay if a later row fails. An error is passed to PROCESAR_ERROR and gives False.
    ''' </summary>
    Function REGISTRAR_COMPROBANTE_IB_PERCEPCION(ByVal IdComprobante As String) As Boolean
        Dim sLinea As String
        Dim nFichero As StreamWriter
        'SCHEMA DE LINEA
        '	=> CUIT                       11
        ' => FECHA                      10
        ' => TC                         3
        ' => LETRA                      1
        '	=> NRO                        13
        ' => GRAVADO                    12
        ' => IVA                        11
        '// 0000000000000  0000000000  000  A 0000000000000 00000000000 000000000
        Try
            sLinea = ""
            sLinea = sLinea + mComprobantePer.NroCuit
            sLinea = sLinea + mComprobantePer.Fecha
            sLinea = sLinea + mComprobantePer.TipoComprobante
            sLinea = sLinea + mComprobantePer.LetraComprobante
            sLinea = sLinea + mComprobantePer.Sucursal
            sLinea = sLinea + mComprobantePer.NroComprobante
            sLinea = sLinea + mComprobantePer.MontoImponible
            sLinea = sLinea + mComprobantePer.MontoPercepcion
            sLinea = sLinea + "A"

            nFichero = New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            nFichero.WriteLine(sLinea)
            nFichero.Close()
            Return True
        Catch xEx As Exception
            PROCESAR_ERROR("REGISTRAR_COMPROBANTE_IB_PERCEPCION", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like the perception writer, taking CUIT, date, branch, retention number and amount
    ''' from mComprobanteRet, then adding "A".
    ''' </summary>
    Function REGISTRAR_COMPROBANTE_IB_RETENCION(ByVal IdComprobante As String) As Boolean
        Dim sLinea As String
        Dim nFichero As StreamWriter
        'SCHEMA DE LINEA
        '	=> CUIT                       11
        ' => FECHA                      10
        ' => FECHA                      10
        ' => LETRA                      1
        ' => SUCURSAL                   4
        '	=> NRO                        8
        ' => RETENIDO                   12
        '	=> CODIGO DE OPERACION        1
        ' //   0000000000000  0000000000  0000 00000000 000000000000 A0000000000000 00000000000 000000000
        Try
            sLinea = ""
            sLinea = sLinea + mComprobanteRet.NroCuit
            sLinea = sLinea + mComprobanteRet.Fecha
            sLinea = sLinea + mComprobanteRet.Sucursal
            sLinea = sLinea + mComprobanteRet.NroRetencion
            sLinea = sLinea + mComprobanteRet.Retenido
            sLinea = sLinea + "A"

            nFichero = New StreamWriter(fic, True, System.Text.Encoding.GetEncoding(1252))
            nFichero.WriteLine(sLinea)
            nFichero.Close()
            Return True
        Catch xEx As Exception
            PROCESAR_ERROR("REGISTRAR_COMPROBANTE_IB_RETENCION", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Desde and Hasta are cast to Date only to build the name. The query gets them as strings, and
    ''' the range includes both ends.
    ''' </summary>
    Public Function GENERAR_IB_PERCEPCIONES_TXT(ByVal Desde As String, ByVal Hasta As String, ByVal Modo As Integer) As Boolean
        Try
            Dim sSQL As String
            Dim cn As SqlConnection
            Dim cmd As SqlCommand
            Dim dfIva As Double

            Dim objReader As SqlDataReader
            Dim dfMonto As Double
            Dim dfImponible As Double
            Dim ifAux As Integer

            ' The name is "AR-", the CUIT without dashes, the year, the month padded to two places
            ' (month 3 gives "03"), Modo and "7".
            NombreFicPer = "AR-" & Replace(msCuitEmpresa, "-", "") & "-" & Year(CType(Desde, Date)) & USR_SQL.MASCARA_CEROS(Month(CType(Desde, Date)).ToString, 2) & "-" & Modo.ToString & "-7-LOTE1.txt"

            ' REGISTRAR only appends, so the earlier file must be deleted first, or a second run
            ' would double every line.
            EliminarArchivoIBPercepciones()
            fic = PathPRG & NombreFicPer
            cn = New SqlConnection(CadenaConexionSQLWindows)
            cmd = New SqlCommand
            dfIva = 0
            dfMonto = 0

            cn.Open()
            ' This Finally closes the reader and the connection on every exit, including the early
            ' Return False paths.
            Try

            'PERCEPCIONES
            sSQL = "SELECT ID_CP,ANULADA_B,CUIT,FECHA,TC,LETRA,NRO,GRAVADO,PER_IB_PCIA,TALONARIO,PROVEEDOR_B FROM [VISTA PERCEPCIONES PERCIBIDAS] WHERE FECHA >=@Desde AND FECHA <=@Hasta AND ANULADA_B <> 1 AND PROVEEDOR_B <> 1 ORDER BY ID_CP"
            ' Rows that are voided or have PROVEEDOR_B = 1 are left out. ID_CP order becomes the
            ' line order in the file.
            cmd = New SqlCommand(sSQL, cn)
            cmd.Parameters.AddWithValue("@Desde", Desde)
            cmd.Parameters.AddWithValue("@Hasta", Hasta)
            objReader = cmd.ExecuteReader
            Do While objReader.Read()

                mComprobantePer.NroCuit = objReader.Item("CUIT").ToString
                mComprobantePer.Fecha = FORMATO_FECHA(CType(objReader.Item("FECHA"), Date))
                ' Maps the type to one letter. Any other type shows a message and stops the
                ' export, and the lines appended so far stay in the file.
                Select Case objReader.Item("TC").ToString
                    Case "FC"
                        mComprobantePer.TipoComprobante = "F"
                    Case "REC"
                        mComprobantePer.TipoComprobante = "R"
                    Case "NC"
                        mComprobantePer.TipoComprobante = "C"
                    Case "ND"
                        mComprobantePer.TipoComprobante = "D"
                    Case Else
                        MsgBox("No se reconoce el tipo de comprobante, comuníquese con el administador.")
                        Return False
                End Select
                mComprobantePer.LetraComprobante = objReader.Item("LETRA").ToString
                mComprobantePer.Sucursal = USR_SQL.MASCARA_CEROS(objReader.Item("TALONARIO").ToString, 4)
                mComprobantePer.NroComprobante = USR_SQL.MASCARA_CEROS(objReader.Item("NRO").ToString, 8)

                ' The amount is rounded to 2 decimals and made positive. It is formatted with no
                ' forced leading digit, no parentheses and no grouping, then masked to width 12,
                ' and its "." becomes ",".
                dfImponible = Abs(Round(CDbl(objReader.Item("GRAVADO")), 2))
                mComprobantePer.MontoImponible = Replace(USR_SQL.MASCARA_CEROS(FormatNumber(dfImponible, 2, TriState.False, TriState.False, TriState.False), 12), ".", ",")
                ' For a negative amount the first character is dropped and "-" is put in front, so
                ' the width stays the same: "000001234,50" becomes "-00001234,50".
                If CDbl(objReader.Item("GRAVADO")) < 0 Then
                    mComprobantePer.MontoImponible = mComprobantePer.MontoImponible.Substring(1, Len(mComprobantePer.MontoImponible) - 1)
                    mComprobantePer.MontoImponible = "-" & mComprobantePer.MontoImponible
                End If

                ' The perception amount gets the same treatment at width 11.
                dfMonto = Abs(Round(CDbl(objReader.Item("PER_IB_PCIA")), 2))
                mComprobantePer.MontoPercepcion = Replace(USR_SQL.MASCARA_CEROS(FormatNumber(dfMonto, 2, TriState.False, TriState.False, TriState.False), 11), ".", ",")
                If CDbl(objReader.Item("PER_IB_PCIA")) < 0 Then
                    mComprobantePer.MontoPercepcion = mComprobantePer.MontoPercepcion.Substring(1, Len(mComprobantePer.MontoPercepcion) - 1)
                    mComprobantePer.MontoPercepcion = "-" & mComprobantePer.MontoPercepcion
                End If

                ' A failed write ends the whole export with False.
                If Not REGISTRAR_COMPROBANTE_IB_PERCEPCION(CStr(objReader.Item("ID_CP"))) Then Return False

            Loop
            Finally
                If objReader IsNot Nothing Then objReader.Close()
                cn.Close()
            End Try

            Return True

        Catch xEx As Exception
            PROCESAR_ERROR("GENERAR_IB_PERCEPCIONES_TXT", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same flow as perceptions over the emitted-retentions view, writing at most one
    ''' line per run of rows that share a retention number.
    ''' </summary>
    Public Function GENERAR_IB_RETENCIONES_TXT(ByVal Desde As String, ByVal Hasta As String, ByVal Modo As Integer) As Boolean

        Dim cn As SqlConnection = Nothing
        Try

            Dim sSQL As String
            Dim cmd As SqlCommand
            Dim dfIva As Double
            Dim AntNroRetencion As String
            Dim objReader As SqlDataReader
            Dim dfMonto As Double
            Dim dfImponible As Double
            Dim ifAux As Integer

            ' This name differs from the perception name only by the "6" in place of "7".
            NombreFicRet = "AR-" & Replace(msCuitEmpresa, "-", "") & "-" & Year(CType(Desde, Date)) & USR_SQL.MASCARA_CEROS(Month(CType(Desde, Date)).ToString, 2) & "-" & Modo.ToString & "-6-LOTE1.txt"

            EliminarArchivoIBRetenciones()
            fic = PathPRG & NombreFicRet
            cn = New SqlConnection(CadenaConexionSQLWindows)
            cmd = New SqlCommand
            dfIva = 0
            dfMonto = 0
            ' Starting at "?" makes the first row differ from the previous number, so it gets
            ' written.
            AntNroRetencion = "?"

            cn.Open()

            'RETENCIONES DADAS
            sSQL = "SELECT ID_CP,FECHA,ANULADA,CUIT,NRO,IMP_RETENC,TALONARIO FROM [VISTA RETENCIONES EMITIDAS] WHERE FECHA >=@Desde AND FECHA <=@Hasta AND ANULADA <> 1 ORDER BY FECHA,NRO"
            ' Ordering by FECHA and then NRO puts rows with the same retention number next to each
            ' other within a date.
            cmd = New SqlCommand(sSQL, cn)
            cmd.Parameters.AddWithValue("@Desde", Desde)
            cmd.Parameters.AddWithValue("@Hasta", Hasta)
            objReader = cmd.ExecuteReader

            Do While objReader.Read()
                ' Only the first row of each run of equal NRO values is written. Each row is
                ' compared only with the row before it, so a number that comes back after a
                ' different one is written again.
                If AntNroRetencion <> objReader.Item("NRO").ToString Then
                    AntNroRetencion = objReader.Item("NRO").ToString

                    mComprobanteRet.NroCuit = objReader.Item("CUIT").ToString
                    mComprobanteRet.Fecha = FORMATO_FECHA(CType(objReader.Item("FECHA"), Date))
                    mComprobanteRet.Sucursal = USR_SQL.MASCARA_CEROS(objReader.Item("TALONARIO").ToString, 4)
                    mComprobanteRet.NroRetencion = USR_SQL.MASCARA_CEROS(objReader.Item("NRO").ToString, 8)
                    dfMonto = Abs(Round(CDbl(objReader.Item("IMP_RETENC")), 2))
                    ' Unlike perceptions, the width is 11 and digits are grouped, with no
                    ' negative-sign handling, so Abs leaves every amount positive.
                    mComprobanteRet.Retenido = Replace(USR_SQL.MASCARA_CEROS(FormatNumber(dfMonto, 2, TriState.False, TriState.True, TriState.False), 11), ".", ",")
                    If Not REGISTRAR_COMPROBANTE_IB_RETENCION(CStr(objReader.Item("ID_CP"))) Then Return False
                End If
            Loop

            Return True

        Catch xEx As Exception
            PROCESAR_ERROR("GENERAR_IB_RETENCIONES", Err.Number, Err.Description, True, False)
            Err.Clear()
            Return False
        Finally
            ' cn starts as Nothing, so Close is skipped when the failure came before the
            ' connection was created.
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Function
End Module
