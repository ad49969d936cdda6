Imports System.Globalization

' The date format that VELNEVEX (001) also calls, in a file of its own so that 001 can build this
' file as a linked item.
Partial Module SIS_FuncionesGenerales

    ''' <summary>
    ''' Writes a date day first, "dd/MM/yyyy", with " HH:mm:ss" only when it carries a time. The
    ''' server reads it day first in SQL text, and CDate reads it back the same in the program's
    ''' es-AR culture. Text is read in the current culture, the way the screens write it; text that
    ''' is no date comes back as it is (a receipt stores a cheque's remarks through it).
    ''' </summary>
    Public Function FORMATO_FECHA(ByVal Fecha As Object) As String
        If TypeOf Fecha Is String AndAlso Not IsDate(Fecha) Then Return CStr(Fecha)
        Dim Valor As Date = CDate(Fecha)
        If Valor.TimeOfDay = TimeSpan.Zero Then
            Return Valor.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End If
        Return Valor.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

End Module
