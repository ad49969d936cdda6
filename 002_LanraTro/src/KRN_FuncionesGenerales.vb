' General helpers for registering open forms, reading the MAC address, fetching the server date,
' counting query rows and writing amounts in Spanish words. CARGA_FORMULARIO and
' DESCARGA_FORMULARIO keep KRN_FormsCollection.Forms and FORMULARIOS in step. letras reverses the
' integer digits with Invertir, cuts them into three-digit groups, and passes each group with its
' index to Convertir, which pads it with Rellenar and builds the words. The form, date and
' row-count helpers report failures to PROCESAR_ERROR instead of throwing.
Imports System
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Management
Imports System.Globalization
Imports System.Data
Imports System.Data.SqlClient

Module KRN_FuncionesGenerales

    Public Class FuncionesGenerales


        Public Sub CARGA_FORMULARIO(ByVal F As Form)
            Try

                KRN_FormsCollection.Forms.Add(F)
                '/////// GUARDA COMO VARIABLES DE SESSION.
                FORMULARIOS.Add(FORMULARIOS.Count + 1, KRN_FormsCollection.Forms.Count, F.Name)
            Catch
                PROCESAR_ERROR("KRN00010", Err.Number, Err.Description)
                Err.Clear()

            End Try

        End Sub
        Public Sub DESCARGA_FORMULARIO(ByVal F As Form)
            Try


                KRN_FormsCollection.Forms.Remove(F)
                '/////// GUARDA COMO VARIABLES DE SESSION.
                FORMULARIOS.Delete(FORMULARIOS.Count)

            Catch
                PROCESAR_ERROR("KRN00011", Err.Number, Err.Description)
                Err.Clear()
            End Try
        End Sub

        ''' <summary>
        ''' There is no error handling here: if GetMac.exe cannot start, or its second output line
        ''' is missing or shorter than 23 characters, the exception reaches the caller.
        ''' </summary>
        Public Function GetMAC() As String
            Dim ProcessReult As String
            Dim MACaddr As String



            Dim p As Process = New Process
            p.StartInfo.UseShellExecute = False
            p.StartInfo.RedirectStandardOutput = True
            p.StartInfo.FileName = "GetMac.exe"
            p.StartInfo.Arguments = "/fo list"
            p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
            p.Start()
            ProcessReult = p.StandardOutput.ReadLine()

            ProcessReult = p.StandardOutput.ReadLine()
            'macOutput = 'Physical Address:  XXXXXXXXXX''
            p.WaitForExit()
            p.Dispose()

            MACaddr = ProcessReult.Substring(23)
            Return MACaddr
        End Function


        Public Function DEVOLVER_FECHA_SERVER(Optional ByVal FechayHora As Boolean = True) As Date
            Dim culture As New CultureInfo("es-AR")
            Dim compfecha As Date
            Dim sProc As New ProcedimientosAlmacenados
            Try


                If FechayHora Then
                    culture.DateTimeFormat.LongTimePattern = "H:mm:ss"
                    culture.DateTimeFormat.ShortTimePattern = "H:mm"

                    ' Setting the thread cultures to es-AR with 24-hour patterns outlasts this
                    ' call and affects later formatting and parsing on this thread.
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                    Threading.Thread.CurrentThread.CurrentUICulture = culture

                    compfecha = sProc.prTIME_SERVER()

                Else
                    ' Round-tripping through dd/MM/yyyy text drops the time. CDate reads that text
                    ' with the current thread culture, which must read the day before the month.
                    compfecha = CDate(sProc.prTIME_SERVER().ToString("dd/MM/yyyy"))
                End If

                If Not sProc Is Nothing Then
                    sProc = Nothing
                End If

                DEVOLVER_FECHA_SERVER = compfecha
            Catch
                PROCESAR_ERROR("DEVOLVER_FECHA_SERVER", Err.Number, Err.Description, False)
                Err.Clear()
                DEVOLVER_FECHA_SERVER = CDate(#1/1/1888#)
            End Try
        End Function


        ''' <summary>
        ''' Counts rows by fetching them all, and Fill opens and closes the connection itself. On an
        ''' error the function returns 0.
        ''' </summary>
        Public Function DEVOLVER_CANTIDAD_REGISTROS(ByVal CRITERIO As String) As Integer
            Dim ConeccionSQL As New SqlConnection(CadenaConexionSQLWindows)
            Dim sqlcmd As New SqlDataAdapter(CRITERIO, ConeccionSQL)
            Dim sqlDs As New DataSet
            Dim FilasCant As Integer
            Try

                sqlcmd.Fill(sqlDs)
                Dim tb = sqlDs.Tables(0)
                FilasCant = tb.Rows.Count

                tb = Nothing
                sqlDs = Nothing
                sqlcmd = Nothing
                ConeccionSQL.Close()
                ConeccionSQL = Nothing
                Return FilasCant

            Catch
                PROCESAR_ERROR("DEVOLVER_CANTIDAD_REGISTROS", Err.Number, Err.Description)
                Err.Clear()
            End Try
        End Function
        Public Function letras(ByVal nCifra) As String
            Dim nText As String
            ' The format gives at least one integer digit and exactly two decimals, so 1234.5
            ' becomes 1234.50. The last two characters are the cents, and cutting the last three
            ' also removes the separator.
            Dim sCifra As String = Format(CDec(nCifra), "###############0.#0")
            Dim MonetaryText As String = Mid(sCifra, Len(sCifra) - 1, 2)
            sCifra = Left(sCifra, Len(sCifra) - 3)
            If sCifra = "0" Then Return IIf(MonetaryText = "00", "cero", "cero" & " con " & MonetaryText & "/100")
            If Len(sCifra) < 3 Then sCifra = Rellenar(sCifra, 3)
            ' Reversing lets the loop read groups from the units end. 1234 becomes 4321, read as
            ' 432 and then 1, and each later group's words are put in front.
            sCifra = Invertir(sCifra)
            Dim i As Byte = 1
            Dim e As Byte = 0
            letras = ""
            While i <= Len(sCifra)
                nText = Mid(sCifra, i, 3)
                letras = Convertir(nText, e) & " " & letras.Trim
                i += 3
                e += 1
            End While
            Return IIf(MonetaryText = "00", letras.Trim.ToLower(), letras.Trim.ToLower() & " con " & MonetaryText & "/100")
        End Function
        Private Function Convertir(ByVal cadena As String, ByVal unidadmil As Byte) As String
            ' Undoes the reversal, turning 432 back into 234. A short last group such as 1 is
            ' padded to 001, so c1, c2 and c3 are the hundreds, tens and units.
            cadena = Invertir(cadena)
            If Len(cadena) < 3 Then cadena = Rellenar(cadena, 3)
            If cadena = "000" Then Return ""
            Dim c1 As Byte = cadena.Substring(0, 1)
            Dim c2 As Byte = cadena.Substring(1, 1)
            Dim c3 As Byte = cadena.Substring(2, 1)
            cadena = ""
            Dim cifra1() As String = {"", IIf(c2 = 0 And c3 = 0, "cien", "ciento"), "doscientos", "trescientos", "cuatrocientos", "quinientos", "seiscientos", "setecientos", "ochocientos", "novecientos"}
            If c1 Then cadena = cifra1(c1)
            ' 11 to 15 are whole words and the units step is skipped for them. 16 to 19 and 21 to
            ' 29 join a prefix with the unit, e.g. 27 gives "veintisiete".
            Dim cifra2() As String = {"", IIf(c3 = 0, "diez", IIf(c3 >= 6, "dieci", IIf(c3 = 1, "once", IIf(c3 = 2, "doce", IIf(c3 = 3, "trece", IIf(c3 = 4, "catorce", "quince")))))), IIf(c3 = 0, "veinte", "veinti"), "treinta", "cuarenta", "cincuenta", "sesenta", "setenta", "ochenta", "noventa"}
            If c2 Then cadena = cadena & " " & cifra2(c2)
            If Not (c2 = 1 And c3 < 6) Then
                Dim cifra3() As String = {"", IIf(c2 <> 1, IIf(unidadmil = 1, "un", "uno"), ""), "dos", "tres", "cuatro", "cinco", "seis", "siete", "ocho", "nueve"}
                ' Only tens from 30 up put " y " before a nonzero unit. With no tens, the unit
                ' follows a plain space.
                If c2 >= 3 And c3 Then cadena = cadena.Trim + " y "
                If c2 = 0 Then cadena = cadena.Trim + " "
                cadena &= cifra3(c3)
            End If

            If unidadmil Then
                ' unidadmil indexes this array, so a number with a seventh group (over 18 integer
                ' digits) throws.
                Dim unidadesmil() As String = {"", "mil", IIf(c1 = 0 And c2 = 0 And c3 = 1, "millón", "millones"), "mil millones", "billones", "mil billones"}
                ' A lone 1 in the millions group is replaced by un, giving un millón rather than
                ' uno millón.
                If c1 = 0 And c2 = 0 And c3 = 1 And unidadmil = 2 Then cadena = "un"
                cadena = cadena.Trim & " " & unidadesmil(unidadmil)
            End If
            Return cadena.Trim
        End Function
        ''' <summary>
        ''' The result starts as Nothing and is never assigned for an empty string, so empty input
        ''' returns Nothing.
        ''' </summary>
        Public Function Invertir(ByVal cadena As String) As String
            Dim i As Int16
            For i = cadena.Length To 1 Step -1
                Invertir &= cadena.Substring(i - 1, 1)
            Next
        End Function
        ''' <summary>
        ''' Non-numeric input becomes 0, and numbers go through CInt before being left-padded with
        ''' zeros up to cifras digits; longer values are not cut.
        ''' </summary>
        Public Function Rellenar(ByVal valor As Object, ByVal cifras As Byte) As String
            If Not IsNumeric(valor) Then
                valor = 0
            Else
                valor = CInt(valor)
            End If
            Rellenar = valor.ToString.Trim
            Dim i As Byte
            For i = Len(Rellenar) + 1 To cifras
                Rellenar = "0" & Rellenar
            Next
        End Function

    End Class


End Module
