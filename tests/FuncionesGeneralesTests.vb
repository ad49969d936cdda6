Imports System.Globalization
Imports System.Threading
Imports LanraTro

''' <summary>
''' SIS_FuncionesGenerales as the program uses it: dates and amounts written into SQL text and read
''' back by the screens, amounts in words on cheques and receipts, and the CUIT check. The program
''' runs in es-AR (DEVOLVER_FECHA_SERVER sets it), so each test runs in that culture.
''' </summary>
Public Class FuncionesGeneralesTests
    Implements IDisposable

    Private ReadOnly CulturaAnterior As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-AR")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = CulturaAnterior
    End Sub

    <Fact>
    Public Sub FormatoFechaEsDiaPrimeroParaElServidorYVuelveIgualEnPantalla()
        Dim Fecha As New Date(2024, 3, 5)
        ' As in "... FECHA_VENC = '" & FORMATO_FECHA(...) & "'" and txtFecha.Text = FORMATO_FECHA(...).
        Assert.Equal("05/03/2024", SIS_FuncionesGenerales.FORMATO_FECHA(Fecha))
        Assert.Equal(Fecha, CDate(SIS_FuncionesGenerales.FORMATO_FECHA(Fecha)))
        ' A date typed on a screen, d/M/yyyy in es-AR, is read day first.
        Assert.Equal("05/03/2024", SIS_FuncionesGenerales.FORMATO_FECHA("5/3/2024"))
        ' The server date with time (OrdenDePago) keeps its time, in 24 hours.
        Dim ConHora As New Date(2024, 3, 5, 14, 30, 15)
        Assert.Equal("05/03/2024 14:30:15", SIS_FuncionesGenerales.FORMATO_FECHA(ConHora))
        Assert.Equal(ConHora, CDate(SIS_FuncionesGenerales.FORMATO_FECHA(ConHora)))
    End Sub

    <Fact>
    Public Sub FormatoImporteEsUnNumeroSqlDesdeTextoDePantallaONumero()
        ' Text in the es-AR screen format, as in FORMATO_IMPORTE(txtImporte.Text) and "0,00".
        Assert.Equal("1234.50", SIS_FuncionesGenerales.FORMATO_IMPORTE("1.234,5"))
        Assert.Equal("0.00", SIS_FuncionesGenerales.FORMATO_IMPORTE("0,00"))
        ' Numbers keep their decimals, with no binary noise, and their sign.
        Assert.Equal("0.30", SIS_FuncionesGenerales.FORMATO_IMPORTE(0.1 + 0.2))
        Assert.Equal("350.1234", SIS_FuncionesGenerales.FORMATO_IMPORTE(350.1234))
        Assert.Equal("-1210.00", SIS_FuncionesGenerales.FORMATO_IMPORTE(-1210))
        ' An empty cell (DBNull, "") is a zero amount, not a hole in the statement.
        Assert.Equal("0.00", SIS_FuncionesGenerales.FORMATO_IMPORTE(DBNull.Value))
        Assert.Equal("0.00", SIS_FuncionesGenerales.FORMATO_IMPORTE(""))
        ' AbmArticulos reads it back with the invariant culture.
        Assert.Equal(1234.5D, Decimal.Parse(SIS_FuncionesGenerales.FORMATO_IMPORTE("1.234,5"), NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture))
    End Sub

    <Fact>
    Public Sub Numeros2LetrasEscribeElImporteEnPalabras()
        Assert.Equal("Pesos un mil doscientos treinta y cuatro con 50/100", SIS_FuncionesGenerales.Numeros2Letras("1.234,50", "Pesos"))
        Assert.Equal("Pesos veintiuno", SIS_FuncionesGenerales.Numeros2Letras(21, "Pesos"))
        Assert.Equal("Pesos ciento quince", SIS_FuncionesGenerales.Numeros2Letras(115, "Pesos"))
        Assert.Equal("Pesos cien", SIS_FuncionesGenerales.Numeros2Letras(100, "Pesos"))
        Assert.Equal("Dólares dos millones setecientos mil", SIS_FuncionesGenerales.Numeros2Letras(2700000, "Dólares"))
        Assert.Equal("Pesos un millón", SIS_FuncionesGenerales.Numeros2Letras(1000000, "Pesos"))
        Assert.Equal("Pesos cero con 05/100", SIS_FuncionesGenerales.Numeros2Letras(0.05, "Pesos"))
    End Sub

    <Fact>
    Public Sub ControlCuitCompruebaElDigitoVerificador()
        Assert.True(SIS_FuncionesGenerales.CONTROL_CUIT("20-12345678-6"))
        Assert.True(SIS_FuncionesGenerales.CONTROL_CUIT("20123456786"))
        Assert.False(SIS_FuncionesGenerales.CONTROL_CUIT("20-12345678-5"))
        ' A remainder of 1 leaves 10, which no CUIT can carry; one of 0 gives the digit 0.
        Assert.False(SIS_FuncionesGenerales.CONTROL_CUIT("20-00000001-0"))
        Assert.True(SIS_FuncionesGenerales.CONTROL_CUIT("20-00000006-0"))
        Assert.False(SIS_FuncionesGenerales.CONTROL_CUIT("20-1234567-6"))
        Assert.False(SIS_FuncionesGenerales.CONTROL_CUIT(""))
    End Sub

    <Fact>
    Public Sub QuincenasYFinDeMesDelFiltroDeFechas()
        Dim Dia As New Date(2024, 2, 10)
        Assert.Equal(New Date(2024, 2, 15), SIS_FuncionesGenerales.CalcQuincenas(1, Dia))
        Assert.Equal(New Date(2024, 2, 29), SIS_FuncionesGenerales.CalcQuincenas(2, Dia))
        Assert.Equal(New Date(2023, 12, 31), SIS_FuncionesGenerales.UltimoDiaDelMes(New Date(2023, 12, 1)))
    End Sub
End Class
