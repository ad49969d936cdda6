' STAND-IN for the tax registries that 002 queries (part of the Afip stand-in, see Afip.vb):
'   POST /padron/arba        ARBA's rate query (form fields user, password, fechaDesde, fechaHasta, cuit):
'                            answers the perception and retention rates of the contributor.
'   GET  /padron/constancia  AFIP's registration record (?cuit=...): answers it as a one-page PDF, or
'                            404 when the CUIT is not registered.
' The registry is the XML file given at start (default padron.xml), one <contribuyente> element per
' CUIT with the attributes denominacion, condicionIva, domicilio, alicuotaPercepcion, alicuotaRetencion,
' grupoPercepcion and grupoRetencion. A CUIT that is not there is answered as not registered.

Imports System.IO
Imports System.Net
Imports System.Text

Module Padron

    Private Archivo As String

    Sub Abrir(ByVal Ruta As String)
        Archivo = Path.GetFullPath(Ruta)
    End Sub

    Private Function Contribuyente(ByVal Cuit As String) As XElement
        If Not File.Exists(Archivo) Then Return Nothing
        Return XElement.Load(Archivo).Elements("contribuyente").FirstOrDefault(Function(c) CStr(c.Attribute("cuit")) = Cuit.Replace("-", ""))
    End Function

    ''' <summary>True when the request is a registry query; Respuesta and Tipo then hold the answer.</summary>
    Function Atiende(ByVal Pedido As HttpListenerRequest, ByVal Cuerpo As String, ByRef Respuesta() As Byte, ByRef Tipo As String, ByRef Estado As Integer) As Boolean
        Select Case Pedido.Url.AbsolutePath.ToLowerInvariant()
            Case "/padron/arba"
                Dim Campos As Specialized.NameValueCollection = Web.HttpUtility.ParseQueryString(Cuerpo)
                Dim Cuit As String = Campos("cuit") & ""
                Dim Desde As String = Campos("fechaDesde") & "", Hasta As String = Campos("fechaHasta") & ""
                Dim RespuestaXml As XElement
                Dim Registro As XElement = Contribuyente(Cuit)
                If Campos("user") & "" = "" OrElse Campos("password") & "" = "" Then
                    RespuestaXml = ErrorArba("1", "Usuario o clave invalidos.")
                ElseIf Desde.Length <> 8 OrElse Hasta.Length <> 8 OrElse Desde > Hasta Then
                    RespuestaXml = ErrorArba("2", "El periodo de consulta no es valido.")
                ElseIf Registro Is Nothing Then
                    RespuestaXml = ErrorArba("3", "El contribuyente " & Cuit & " no se encuentra en el padron.")
                Else
                    RespuestaXml = New XElement("DFEServicioConsultaAlicuota", New XElement("fechaDesde", Desde), New XElement("fechaHasta", Hasta),
                        New XElement("contribuyentes", New XElement("contribuyente", New XElement("cuitContribuyente", Cuit),
                            New XElement("alicuotaPercepcion", CStr(Registro.Attribute("alicuotaPercepcion"))), New XElement("alicuotaRetencion", CStr(Registro.Attribute("alicuotaRetencion"))),
                            New XElement("grupoPercepcion", CStr(Registro.Attribute("grupoPercepcion"))), New XElement("grupoRetencion", CStr(Registro.Attribute("grupoRetencion"))))))
                End If
                Respuesta = Encoding.UTF8.GetBytes(RespuestaXml.ToString(SaveOptions.DisableFormatting))
                Tipo = "text/xml; charset=utf-8"
                Return True
            Case "/padron/constancia"
                Dim Cuit As String = Pedido.QueryString("cuit") & ""
                Dim Registro As XElement = Contribuyente(Cuit)
                If Registro Is Nothing Then
                    Estado = 404
                    Respuesta = Encoding.UTF8.GetBytes("La CUIT " & Cuit & " no se encuentra registrada.")
                    Tipo = "text/plain; charset=utf-8"
                    Return True
                End If
                Respuesta = Pdf(New List(Of String) From {"Constancia de inscripcion", "CUIT: " & Cuit,
                    "Denominacion: " & CStr(Registro.Attribute("denominacion")),
                    "Condicion frente al IVA: " & CStr(Registro.Attribute("condicionIva")),
                    "Domicilio fiscal: " & CStr(Registro.Attribute("domicilio")),
                    "Fecha de emision: " & Date.Today.ToString("dd/MM/yyyy")})
                Tipo = "application/pdf"
                Return True
        End Select
        Return False
    End Function

    Private Function ErrorArba(ByVal Codigo As String, ByVal Texto As String) As XElement
        Return New XElement("DFEError", New XElement("codigoError", Codigo), New XElement("mensajeError", Texto))
    End Function

    ''' <summary>A one-page PDF with the lines in Helvetica, as the file format requires it.</summary>
    Private Function Pdf(ByVal Lineas As List(Of String)) As Byte()
        Dim Texto As New StringBuilder("BT /F1 12 Tf 72 760 Td 16 TL")
        For Each Linea As String In Lineas
            Texto.Append(" (" & Linea.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '")
        Next
        Texto.Append(" ET")
        Dim Objetos() As String = {
            "<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
            "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
            "<< /Length " & Texto.Length & " >>" & vbLf & "stream" & vbLf & Texto.ToString() & vbLf & "endstream"}
        Dim Salida As New StringBuilder("%PDF-1.4" & vbLf)
        Dim Posiciones As New List(Of Integer)
        For i As Integer = 0 To Objetos.Length - 1
            Posiciones.Add(Salida.Length)
            Salida.Append((i + 1) & " 0 obj" & vbLf & Objetos(i) & vbLf & "endobj" & vbLf)
        Next
        Dim Xref As Integer = Salida.Length
        Salida.Append("xref" & vbLf & "0 " & (Objetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each Posicion As Integer In Posiciones
            Salida.Append(Posicion.ToString("D10") & " 00000 n " & vbLf)
        Next
        Salida.Append("trailer" & vbLf & "<< /Size " & (Objetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & Xref & vbLf & "%%EOF")
        Return Encoding.GetEncoding(1252).GetBytes(Salida.ToString())
    End Function

End Module
