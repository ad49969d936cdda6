Imports System.Globalization
Imports LanraTro.USR_VariablesGlobalesProyecto

Module SIS_FuncionesGenerales

#Region " FORMATOS "

    ''' <summary>
    ''' Writes an amount as a number that SQL text takes as it is: a point before the decimals, no
    ''' thousands separator, at least two decimals and none lost. Text comes from the screens in the
    ''' current culture, so "1.234,5" gives "1234.50"; Nothing, DBNull or empty text give "0.00".
    ''' </summary>
    Public Function FORMATO_IMPORTE(ByVal Importe As Object) As String
        If Importe Is Nothing OrElse IsDBNull(Importe) OrElse CStr(Importe).Trim = "" Then Importe = 0
        Return CDec(Importe).ToString("0.00##########", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The amount in words after the currency, e.g. 1234.5 with "Pesos" gives "Pesos un mil
    ''' doscientos treinta y cuatro con 50/100".
    ''' </summary>
    Public Function Numeros2Letras(ByVal Importe As Object, ByVal Moneda As String) As String
        Return Moneda & " " & New KRN_FuncionesGenerales.FuncionesGenerales().letras(Importe)
    End Function

    ''' <summary>
    ''' A date and time for file names, e.g. "20240305143015".
    ''' </summary>
    Public Function CadenaFechaCompleta() As String
        Return Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Keeps the digits of a file version in FV, so "1.2.10.3" gives "12103" for CLng.
    ''' </summary>
    Public Sub EXTRAER_DIGITOS_FILEVERSION(ByVal Version As String)
        FV = ""
        For Each Caracter As Char In Version
            If Char.IsDigit(Caracter) Then FV &= Caracter
        Next
    End Sub

#End Region

#Region " FECHAS "

    Public Function UltimoDiaDelMes(ByVal Fecha As Date) As Date
        Return DateSerial(Year(Fecha), Month(Fecha) + 1, 0)
    End Function

    ''' <summary>
    ''' The last day of the first or second half of Fecha's month: the 15th, or the month's end.
    ''' </summary>
    Public Function CalcQuincenas(ByVal Quincena As Integer, ByVal Fecha As Date) As Date
        If Quincena = 1 Then Return DateSerial(Year(Fecha), Month(Fecha), 15)
        Return UltimoDiaDelMes(Fecha)
    End Function

    Public Function ES_DOMINGO(ByVal Fecha As Date) As Boolean
        Return Weekday(Fecha) = FirstDayOfWeek.Sunday
    End Function

    ''' <summary>
    ''' Weeks run Sunday to Saturday and week 1 holds 1 January, as in
    ''' DEVOLUCION_NRO_PAÑOS_SIN_PRE_ACTUAL.
    ''' </summary>
    Public Function GetFirstDayOfWeek(ByVal NroSemana As Integer, ByVal Año As Integer) As Date
        Dim PrimerDia As New Date(Año, 1, 1)
        Return PrimerDia.AddDays((NroSemana - 1) * 7 - (Weekday(PrimerDia, FirstDayOfWeek.Sunday) - 1))
    End Function

    Public Function GetLastDayOfWeek(ByVal NroSemana As Integer, ByVal Año As Integer) As Date
        Return GetFirstDayOfWeek(NroSemana, Año).AddDays(6)
    End Function

#End Region

#Region " CONTROLES "

    ''' <summary>
    ''' Checks the CUIT check digit (weights 5,4,3,2,7,6,5,4,3,2 modulo 11); dashes and spaces are
    ''' ignored, so "20-12345678-6" and "20123456786" are read the same.
    ''' </summary>
    Public Function CONTROL_CUIT(ByVal Cuit As String) As Boolean
        Dim Digitos As String = (Cuit & "").Replace("-", "").Replace(" ", "")
        If Digitos.Length <> 11 OrElse Not Digitos.All(AddressOf Char.IsDigit) Then Return False
        Dim Pesos() As Integer = {5, 4, 3, 2, 7, 6, 5, 4, 3, 2}
        Dim Suma As Integer = 0
        For i As Integer = 0 To 9
            Suma += CInt(Digitos.Substring(i, 1)) * Pesos(i)
        Next
        Dim Verificador As Integer = 11 - (Suma Mod 11)
        If Verificador = 11 Then Verificador = 0
        If Verificador = 10 Then Return False
        Return Verificador = CInt(Digitos.Substring(10, 1))
    End Function

    Public Function Validar_Email(ByVal Email As String) As Boolean
        Return Text.RegularExpressions.Regex.IsMatch(Email & "", "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ''' <summary>
    ''' True while the form is shown, docked or as a dialog; a form never shown or already closed is
    ''' not open.
    ''' </summary>
    ''' <summary>
    ''' Centres the form on the screen's working area.
    ''' </summary>
    Public Sub Centrar(ByVal Formulario As Form)
        Dim Area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Formulario.Left = Area.Left + (Area.Width - Formulario.Width) \ 2
        Formulario.Top = Area.Top + (Area.Height - Formulario.Height) \ 2
    End Sub

    ''' <summary>
    ''' Opens a web address with the desktop's opener. Mono (6.8) hands no address on by itself, so
    ''' on Unix it goes to xdg-open.
    ''' </summary>
    Public Sub ABRIR_DIRECCION(ByVal Direccion As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", Direccion)
        Else
            Process.Start(Direccion)
        End If
    End Sub

    ''' <summary>
    ''' Starts CloudConnect (PathPRG CloudConnect), the program that synchronises with the web
    ''' service, without waiting for it.
    ''' </summary>
    Public Sub LLAMAR_CLOUDCONNECT()
        Dim startInfo As New ProcessStartInfo()
        startInfo.UseShellExecute = True
        startInfo.FileName = RUTA_LOCAL(PathPRG & "CloudConnect\CloudConnect.exe")
        Process.Start(startInfo)
    End Sub

    ''' <summary>
    ''' A Windows path as this machine takes it. Mono starts no program and finds no folder by a
    ''' Windows path: under it, the one that MONO_IOMAP finds, with "/" for "\" from the current folder.
    ''' </summary>
    Public Function RUTA_LOCAL(ByVal Ruta As String) As String
        If Environment.OSVersion.Platform = PlatformID.Unix Then Return IO.Path.GetFullPath(Ruta.Replace("\"c, "/"c))
        Return Ruta
    End Function

    Public Function EstaAbierto(ByVal Formulario As Form) As Boolean
        Return Formulario IsNot Nothing AndAlso Not Formulario.IsDisposed AndAlso Formulario.Visible
    End Function

    ''' <summary>
    ''' A code from Minimo to Maximo, both included, that the user must type back to confirm.
    ''' </summary>
    Public Function GetRandom(ByVal Minimo As Integer, ByVal Maximo As Integer) As Integer
        Static Generador As New Random
        Return Generador.Next(Minimo, Maximo + 1)
    End Function

    ''' <summary>
    ''' Points PathRegistro at the saved grid layout of the given grid or panel name.
    ''' </summary>
    Public Sub SETEAR_PATH_REGISTRO(ByVal Nombre As String)
        PathRegistro = "DevExpress\Utils\Layouts\Appearance\LanraTro\" & Nombre
    End Sub

#End Region

End Module
