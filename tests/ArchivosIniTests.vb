''' <summary>config.ini through KRN_INI.ArchivosIni, as LanraTro and VELNEVEX share it.</summary>
Public Class ArchivosIniTests
    Implements IDisposable

    Private ReadOnly carpeta As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ini-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly archivo As String

    Public Sub New()
        Directory.CreateDirectory(carpeta)
        archivo = Path.Combine(carpeta, "config.ini")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(carpeta, True)
    End Sub

    ''' <summary>The path of a file relative to the current folder, with "\" between its parts.</summary>
    Private Shared Function RutaWindows(ByVal ruta As String) As String
        Dim relativa As Uri = New Uri(Directory.GetCurrentDirectory() & "/").MakeRelativeUri(New Uri(ruta))
        Return Uri.UnescapeDataString(relativa.ToString()).Replace("/"c, "\"c)
    End Function

    <Fact>
    Public Sub ElValorQueEscribeUnoLoLeeElOtro()
        ' LanraTro asks for the next number (IngresoComprobanteManual) and polls CMD2 until
        ' VELNEVEX, with its own reader of the same file, has answered. LanraTro names the file
        ' as PathPRG does, relative and with "\", which Mono opens through MONO_IOMAP.
        Dim lanratro As New LanraTro.KRN_INI.ArchivosIni(RutaWindows(archivo))
        Dim velnevex As New LanraTro.KRN_INI.ArchivosIni(archivo)
        lanratro.WriteString("FE", "CMD", "5")
        lanratro.WriteString("FE", "CMD1", "FCC-A-3-0")
        lanratro.WriteString("FE", "CMD2", "")
        Assert.Equal("", lanratro.GetString("FE", "CMD2", ""))

        Assert.Equal(5, CInt(velnevex.GetString("FE", "CMD", "0")))
        velnevex.WriteString("FE", "CMD2", "42")

        Assert.Equal("42", lanratro.GetString("FE", "CMD2", ""))
        Assert.Equal("FCC-A-3-0", lanratro.GetString("FE", "CMD1", "?"))
        Assert.Equal(New String() {"[FE]", "CMD=5", "CMD1=FCC-A-3-0", "CMD2=42"}, File.ReadAllLines(archivo))
    End Sub

    <Fact>
    Public Sub LeeElFormatoDeWindowsYCaeEnElValorPorDefecto()
        File.WriteAllText(archivo, "; configuracion" & vbCrLf &
                                   "[Config]" & vbCrLf &
                                   "  ip server =  192.168.1.5  " & vbCrLf &
                                   ";Email=viejo@example.com" & vbCrLf &
                                   "Email=""ventas@example.com""" & vbCrLf &
                                   "R=" & vbCrLf &
                                   vbCrLf &
                                   "[FE]" & vbCrLf &
                                   "PATHPFX=" & New String("x"c, 300) & vbCrLf)
        Dim ini As New LanraTro.KRN_INI.ArchivosIni(archivo)

        Assert.Equal("192.168.1.5", ini.GetString("CONFIG", "IP SERVER", "192.168.0.0"))
        Assert.Equal("ventas@example.com", ini.GetString("CONFIG", "Email", "?"))
        ' A key present but empty, a missing key, section or file all give the default.
        Assert.Equal("0", ini.GetString("CONFIG", "R", "0"))
        Assert.Equal("?", ini.GetString("CONFIG", "Key", "?"))
        Assert.Equal("?", ini.GetString("FISCAL", "CIERREZ", "?"))
        Assert.Equal("?", New LanraTro.KRN_INI.ArchivosIni(Path.Combine(carpeta, "otro.ini")).GetString("FE", "TEST", "?"))
        Assert.Equal(255, ini.GetString("FE", "PATHPFX", "?").Length)

        ' A write keeps the comments, the other keys and the blank line between sections.
        ini.WriteString("CONFIG", "Key", "ABC")
        Dim lineas = File.ReadAllLines(archivo)
        Assert.Equal("R=", lineas(5))
        Assert.Equal("Key=ABC", lineas(6))
        Assert.Equal("", lineas(7))
        Assert.Equal(";Email=viejo@example.com", lineas(3))
    End Sub

    <Fact>
    Public Sub UnaEscrituraPorLaRutaDeWindowsConservaElArchivo()
        ' PathPRG is C:\SistemasObrinia\<SISDB>\, found from the working folder: under Mono only
        ' MONO_IOMAP (set by test.sh and run.sh) makes C: a folder there and the backslashes separators.
        Dim unidad As String = Path.Combine(carpeta, "C:")
        Directory.CreateDirectory(unidad)
        File.WriteAllText(Path.Combine(unidad, "config.ini"), "[CONFIG]" & vbCrLf & "IP SERVER=127.0.0.1" & vbCrLf)
        Dim actual As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = carpeta
        Try
            Call New LanraTro.KRN_INI.ArchivosIni("C:\config.ini").WriteString("IDE", "TUR_WP9", "S")
        Finally
            Environment.CurrentDirectory = actual
        End Try

        Assert.Equal(New String() {"[CONFIG]", "IP SERVER=127.0.0.1", "[IDE]", "TUR_WP9=S"}, File.ReadAllLines(Path.Combine(unidad, "config.ini")))
    End Sub

    <Fact>
    Public Sub EnterosYBooleanosComoLosDevolviaWin32()
        Dim ini As New LanraTro.KRN_INI.ArchivosIni(archivo)
        ini.WriteBoolean("IDE", "SI", True)
        ini.WriteBoolean("IDE", "NO", False)
        ini.WriteInteger("IDE", "N", -12)
        ini.WriteString("IDE", "TEXTO", "True")
        ini.WriteString("IDE", "MEZCLA", "12abc")
        ini.WriteString("IDE", "VACIO", "")

        Assert.Contains("SI=-1", File.ReadAllLines(archivo))
        Assert.True(ini.GetBoolean("IDE", "SI", False))
        Assert.False(ini.GetBoolean("IDE", "NO", True))
        Assert.True(ini.GetBoolean("IDE", "FALTA", True))
        Assert.False(ini.GetBoolean("IDE", "TEXTO", True))
        Assert.Equal(-12, ini.GetInteger("IDE", "N", 0))
        Assert.Equal(12, ini.GetInteger("IDE", "MEZCLA", 0))
        Assert.Equal(0, ini.GetInteger("IDE", "TEXTO", 7))
        Assert.Equal(7, ini.GetInteger("IDE", "VACIO", 7))
        Assert.Equal(7, ini.GetInteger("OTRA", "N", 7))
    End Sub
End Class
