' STAND-IN for AFIP's WSFEv1 (electronic invoices) and WSCDC (voucher check), part of the Afip
' stand-in (see Afip.vb). The vouchers it authorised are kept in the data file, one <Cbte> element
' each, holding the request's detail as sent plus the CAE, its due date and the processing date.

Imports System.IO

Module Wsfe

    Private ReadOnly NsFe As XNamespace = "http://ar.gov.afip.dif.FEV1/"
    Private ReadOnly NsCdc As XNamespace = "http://servicios1.afip.gob.ar/wscdc/"
    Private Archivo As String
    Private Datos As XElement

    Sub Abrir(ByVal Ruta As String)
        Archivo = Path.GetFullPath(Ruta)
        Datos = If(File.Exists(Archivo), XElement.Load(Archivo), New XElement("afip", New XAttribute("UltimoCAE", 0)))
    End Sub

    Private Function Hoy() As String
        Return Date.Today.ToString("yyyyMMdd")
    End Function

    ''' <summary>The kept vouchers of a CUIT, point of sale and type.</summary>
    Private Function Vouchers(ByVal Cuit As String, ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As IEnumerable(Of XElement)
        Return Datos.Elements("Cbte").Where(Function(c) c.Attribute("Cuit").Value = Cuit AndAlso CInt(c.Attribute("PtoVta").Value) = PtoVta AndAlso CInt(c.Attribute("CbteTipo").Value) = CbteTipo)
    End Function

    Private Function Ultimo(ByVal Cuit As String, ByVal PtoVta As Integer, ByVal CbteTipo As Integer) As Long
        Return Vouchers(Cuit, PtoVta, CbteTipo).Select(Function(c) CLng(Valor(c, "CbteHasta"))).DefaultIfEmpty(0).Max()
    End Function

    Private Function Buscar(ByVal Cuit As String, ByVal PtoVta As Integer, ByVal CbteTipo As Integer, ByVal Nro As Long) As XElement
        Return Vouchers(Cuit, PtoVta, CbteTipo).FirstOrDefault(Function(c) CLng(Valor(c, "CbteDesde")) <= Nro AndAlso Nro <= CLng(Valor(c, "CbteHasta")))
    End Function

    ''' <summary>An element of the service's namespace, its children (name, value) pairs.</summary>
    Private Function E(ByVal Ns As XNamespace, ByVal Nombre As String, ParamArray Contenido() As Object) As XElement
        Return New XElement(Ns + Nombre, Contenido)
    End Function

    Private Function Errores(ByVal Ns As XNamespace, ByVal Codigo As Integer, ByVal Texto As String) As XElement
        Return E(Ns, "Errors", E(Ns, "Err", E(Ns, "Code", Codigo), E(Ns, "Msg", Texto)))
    End Function

    Private Function Observacion(ByVal Codigo As Integer, ByVal Texto As String) As XElement
        Return E(NsFe, "Obs", E(NsFe, "Code", Codigo), E(NsFe, "Msg", Texto))
    End Function

    ''' <summary>A copy of Elemento's children in the WSFEv1 namespace (a kept detail as the service writes it).</summary>
    Private Function EnNs(ByVal Ns As XNamespace, ByVal Hijos As IEnumerable(Of XElement)) As IEnumerable(Of XElement)
        Return Hijos.Select(Function(h) New XElement(Ns + h.Name.LocalName, If(h.HasElements, CObj(EnNs(Ns, h.Elements())), h.Value)))
    End Function

    ''' <summary>Answers a WSFEv1 operation: its Response element with the Result inside.</summary>
    Function Atender(ByVal Operacion As XElement) As XElement
        Dim Nombre As String = Operacion.Name.LocalName
        Dim Resultado As XElement = E(NsFe, Nombre & "Result")
        If Nombre = "FEDummy" Then
            Resultado.Add(E(NsFe, "AppServer", "OK"), E(NsFe, "DbServer", "OK"), E(NsFe, "AuthServer", "OK"))
        Else
            Dim Auth As XElement = Hijo(Operacion, "Auth")
            Dim Cuit As String = Valor(Auth, "Cuit")
            Dim Rechazo As String = ValidarTicket(Auth, "wsfe")
            If Rechazo <> "" Then
                Resultado.Add(Errores(NsFe, 600, Rechazo))
            Else
                Select Case Nombre
                    Case "FECompUltimoAutorizado"
                        Dim PtoVta As Integer = CInt(Valor(Operacion, "PtoVta")), CbteTipo As Integer = CInt(Valor(Operacion, "CbteTipo"))
                        Resultado.Add(E(NsFe, "PtoVta", PtoVta), E(NsFe, "CbteTipo", CbteTipo), E(NsFe, "CbteNro", Ultimo(Cuit, PtoVta, CbteTipo)))
                    Case "FECAESolicitar"
                        Solicitar(Cuit, Hijo(Operacion, "FeCAEReq"), Resultado)
                    Case "FECompConsultar"
                        Dim Pedido As XElement = Hijo(Operacion, "FeCompConsReq")
                        Dim PtoVta As Integer = CInt(Valor(Pedido, "PtoVta")), CbteTipo As Integer = CInt(Valor(Pedido, "CbteTipo")), Nro As Long = CLng(Valor(Pedido, "CbteNro"))
                        Dim Cbte As XElement = Buscar(Cuit, PtoVta, CbteTipo, Nro)
                        If Cbte Is Nothing Then
                            Resultado.Add(Errores(NsFe, 602, "No existen datos en nuestros registros para los parametros ingresados."))
                        Else
                            Dim Encontrado As XElement = E(NsFe, "ResultGet", EnNs(NsFe, Cbte.Elements()), E(NsFe, "PtoVta", PtoVta), E(NsFe, "CbteTipo", CbteTipo))
                            Encontrado.Element(NsFe + "CbteDesde").Value = Nro.ToString()
                            Encontrado.Element(NsFe + "CbteHasta").Value = Nro.ToString()
                            Resultado.Add(Encontrado)
                        End If
                    Case "FEParamGetPtosVenta"
                        ' Points of sale are taken from the CUIT's kept vouchers, so a point of
                        ' sale that has no authorised voucher yet is not listed. AFIP instead
                        ' answers with the points of sale registered for web-service issuance.
                        Dim Puntos As List(Of Integer) = Datos.Elements("Cbte").Where(Function(c) c.Attribute("Cuit").Value = Cuit).Select(Function(c) CInt(c.Attribute("PtoVta").Value)).Distinct().OrderBy(Function(p) p).ToList()
                        If Puntos.Count = 0 Then
                            Resultado.Add(Errores(NsFe, 602, "Sin Resultados: - en la tabla de puntos de venta"))
                        Else
                            Resultado.Add(E(NsFe, "ResultGet", Puntos.Select(Function(p) E(NsFe, "PtoVenta", E(NsFe, "Nro", p), E(NsFe, "EmisionTipo", "CAE"), E(NsFe, "Bloqueado", "N"), E(NsFe, "FchBaja", "NULL")))))
                        End If
                    Case "FECAEAConsultar"
                        ' This stand-in grants no CAEA (no FECAEASolicitar is called), so none is ever found.
                        Resultado.Add(Errores(NsFe, 602, "No existe CAEA otorgado para el periodo " & Valor(Operacion, "Periodo") & " y orden " & Valor(Operacion, "Orden")))
                    Case "FECAEARegInformativo"
                        Dim Pedido As XElement = Hijo(Operacion, "FeCAEARegInfReq")
                        Dim Cabecera As XElement = Hijo(Pedido, "FeCabReq")
                        Dim Detalles As List(Of XElement) = Hijo(Pedido, "FeDetReq").Elements().ToList()
                        Resultado.Add(E(NsFe, "FeCabResp", E(NsFe, "Cuit", Cuit), E(NsFe, "PtoVta", Valor(Cabecera, "PtoVta")), E(NsFe, "CbteTipo", Valor(Cabecera, "CbteTipo")),
                                        E(NsFe, "FchProceso", Hoy()), E(NsFe, "CantReg", Detalles.Count), E(NsFe, "Resultado", "R"), E(NsFe, "Reproceso", "N")),
                                      E(NsFe, "FeDetResp", Detalles.Select(Function(d) E(NsFe, "FECAEADetResponse", E(NsFe, "CbteDesde", Valor(d, "CbteDesde")), E(NsFe, "CbteHasta", Valor(d, "CbteHasta")),
                                          E(NsFe, "Resultado", "R"), E(NsFe, "Observaciones", Observacion(1007, "El CAEA " & Valor(d, "CAEA") & " no fue otorgado a la CUIT " & Cuit)), E(NsFe, "CAEA", Valor(d, "CAEA"))))))
                    Case Else
                        Throw New SoapFalla("soap:Client", "Operacion desconocida: " & Nombre)
                End Select
            End If
        End If
        Return E(NsFe, Nombre & "Response", Resultado)
    End Function

    ''' <summary>
    ''' FECAESolicitar: each detail is approved when its first number is the next one of its type and
    ''' point of sale and its amounts add up; it then gets a CAE due ten days after its date and is kept.
    ''' </summary>
    Private Sub Solicitar(ByVal Cuit As String, ByVal Pedido As XElement, ByVal Resultado As XElement)
        Dim Cabecera As XElement = Hijo(Pedido, "FeCabReq")
        Dim PtoVta As Integer = CInt(Valor(Cabecera, "PtoVta")), CbteTipo As Integer = CInt(Valor(Cabecera, "CbteTipo"))
        Dim Detalles As List(Of XElement) = Hijo(Pedido, "FeDetReq").Elements().ToList()
        If CInt(Valor(Cabecera, "CantReg")) <> Detalles.Count OrElse Detalles.Count = 0 Then
            Resultado.Add(Errores(NsFe, 10001, "La cantidad de registros informada en CantReg no coincide con la cantidad de comprobantes enviados."))
            Return
        End If
        Dim Respuestas As New List(Of XElement)
        For Each Detalle As XElement In Detalles
            Dim Desde As Long = CLng(Valor(Detalle, "CbteDesde")), Hasta As Long = CLng(Valor(Detalle, "CbteHasta"))
            Dim Fecha As String = Valor(Detalle, "CbteFch")
            If Fecha = "" Then Fecha = Hoy()
            Dim Obs As New List(Of XElement)
            Dim Fch As Date
            If Not Date.TryParseExact(Fecha, "yyyyMMdd", Invariante, Globalization.DateTimeStyles.None, Fch) Then Obs.Add(Observacion(10015, "El campo CbteFch debe tener el formato yyyymmdd."))
            If Desde <> Ultimo(Cuit, PtoVta, CbteTipo) + 1 OrElse Hasta < Desde Then
                Obs.Add(Observacion(10016, "El numero o fecha del comprobante no se corresponde con el proximo a autorizar. Consultar metodo FECompUltimoAutorizado."))
            End If
            Dim Iva As Double = If(Hijo(Detalle, "Iva") Is Nothing, 0, Hijo(Detalle, "Iva").Elements().Sum(Function(a) Numero(Valor(a, "Importe"))))
            Dim Trib As Double = If(Hijo(Detalle, "Tributos") Is Nothing, 0, Hijo(Detalle, "Tributos").Elements().Sum(Function(t) Numero(Valor(t, "Importe"))))
            If Math.Round(Iva, 2) <> Math.Round(Numero(Valor(Detalle, "ImpIVA")), 2) Then Obs.Add(Observacion(10023, "La suma de los importes del array de IVA no es igual al valor ingresado en el campo ImpIVA."))
            If Math.Round(Trib, 2) <> Math.Round(Numero(Valor(Detalle, "ImpTrib")), 2) Then Obs.Add(Observacion(10029, "La suma de los importes del array de tributos no es igual al valor ingresado en el campo ImpTrib."))
            Dim Suma As Double = Numero(Valor(Detalle, "ImpTotConc")) + Numero(Valor(Detalle, "ImpNeto")) + Numero(Valor(Detalle, "ImpOpEx")) + Numero(Valor(Detalle, "ImpTrib")) + Numero(Valor(Detalle, "ImpIVA"))
            If Math.Round(Suma, 2) <> Math.Round(Numero(Valor(Detalle, "ImpTotal")), 2) Then
                Obs.Add(Observacion(10048, "El campo 'Importe Total' ImpTotal, debe ser igual a la suma de ImpTotConc + ImpNeto + ImpOpEx + ImpTrib + ImpIVA."))
            End If
            Dim Respuesta As XElement = E(NsFe, "FECAEDetResponse", E(NsFe, "Concepto", Valor(Detalle, "Concepto")), E(NsFe, "DocTipo", Valor(Detalle, "DocTipo")), E(NsFe, "DocNro", Valor(Detalle, "DocNro")),
                                          E(NsFe, "CbteDesde", Desde), E(NsFe, "CbteHasta", Hasta), E(NsFe, "CbteFch", Fecha))
            If Obs.Count = 0 Then
                ' A CAE here comes from the UltimoCAE counter in the data file: a 7 followed by
                ' the counter in 13 digits. For example, the third approval gives 70000000000003.
                ' It is not issued by AFIP.
                Dim Cae As Long = CLng(Datos.Attribute("UltimoCAE").Value) + 1
                Datos.SetAttributeValue("UltimoCAE", Cae)
                Dim CodAutorizacion As String = "7" & Cae.ToString("D13")
                Dim Vence As String = Fch.AddDays(10).ToString("yyyyMMdd")
                Dim Guardado As New XElement("Cbte", New XAttribute("Cuit", Cuit), New XAttribute("PtoVta", PtoVta), New XAttribute("CbteTipo", CbteTipo),
                                             Detalle.Elements().Select(Function(h) New XElement(h)))
                If Valor(Guardado, "CbteFch") = "" Then Guardado.SetElementValue("CbteFch", Fecha)
                Guardado.Add(New XElement("Resultado", "A"), New XElement("CodAutorizacion", CodAutorizacion),
                             New XElement("EmisionTipo", "CAE"), New XElement("FchVto", Vence), New XElement("FchProceso", Hoy()))
                Datos.Add(Guardado)
                Datos.Save(Archivo)
                Respuesta.Add(E(NsFe, "Resultado", "A"), E(NsFe, "CAE", CodAutorizacion), E(NsFe, "CAEFchVto", Vence))
            Else
                Respuesta.Add(E(NsFe, "Resultado", "R"), E(NsFe, "Observaciones", Obs), E(NsFe, "CAE", ""), E(NsFe, "CAEFchVto", ""))
            End If
            Respuestas.Add(Respuesta)
        Next
        Dim Aprobados As Integer = Respuestas.Where(Function(r) Valor(r, "Resultado") = "A").Count()
        Resultado.Add(E(NsFe, "FeCabResp", E(NsFe, "Cuit", Cuit), E(NsFe, "PtoVta", PtoVta), E(NsFe, "CbteTipo", CbteTipo), E(NsFe, "FchProceso", Hoy()),
                        E(NsFe, "CantReg", Detalles.Count), E(NsFe, "Resultado", If(Aprobados = Detalles.Count, "A", If(Aprobados = 0, "R", "P"))), E(NsFe, "Reproceso", "N")),
                      E(NsFe, "FeDetResp", Respuestas))
    End Sub

    ''' <summary>
    ''' WSCDC: ComprobanteConstatar compares the voucher given with the one kept under the issuer's
    ''' CUIT, point of sale, type and number (CAE, date, total and receiver); ComprobanteDummy answers
    ''' the servers' state.
    ''' </summary>
    Function Wscdc(ByVal Operacion As XElement) As XElement
        Dim Nombre As String = Operacion.Name.LocalName
        Dim Resultado As XElement = E(NsCdc, Nombre & "Result")
        If Nombre = "ComprobanteDummy" Then
            Resultado.Add(E(NsCdc, "AppServer", "OK"), E(NsCdc, "DbServer", "OK"), E(NsCdc, "AuthServer", "OK"))
        Else
            Dim Pedido As XElement = Hijo(Operacion, "CmpReq")
            Dim Rechazo As String = ValidarTicket(Hijo(Operacion, "Auth"), "wscdc")
            If Rechazo <> "" Then
                Resultado.Add(Errores(NsCdc, 600, Rechazo))
            Else
                Dim Obs As New List(Of String)
                Dim Cbte As XElement = Buscar(Valor(Pedido, "CuitEmisor"), CInt(Valor(Pedido, "PtoVta")), CInt(Valor(Pedido, "CbteTipo")), CLng(Valor(Pedido, "CbteNro")))
                If Cbte Is Nothing Then
                    Obs.Add("No existe en los registros el comprobante autorizado con los datos informados.")
                Else
                    If Valor(Pedido, "CbteModo") <> Valor(Cbte, "EmisionTipo") Then Obs.Add("La modalidad de autorizacion no coincide con la del comprobante.")
                    If Valor(Pedido, "CodAutorizacion") <> Valor(Cbte, "CodAutorizacion") Then Obs.Add("El codigo de autorizacion no coincide con el otorgado al comprobante.")
                    If Valor(Pedido, "CbteFch") <> Valor(Cbte, "CbteFch") Then Obs.Add("La fecha del comprobante no coincide con la registrada.")
                    If Math.Round(Numero(Valor(Pedido, "ImpTotal")), 2) <> Math.Round(Numero(Valor(Cbte, "ImpTotal")), 2) Then Obs.Add("El importe total no coincide con el registrado.")
                    If Valor(Pedido, "DocNroReceptor") <> "" AndAlso (Valor(Pedido, "DocTipoReceptor") <> Valor(Cbte, "DocTipo") OrElse Valor(Pedido, "DocNroReceptor") <> Valor(Cbte, "DocNro")) Then
                        Obs.Add("El documento del receptor no coincide con el registrado.")
                    End If
                End If
                Resultado.Add(E(NsCdc, "CmpResp", EnNs(NsCdc, Pedido.Elements())), E(NsCdc, "Resultado", If(Obs.Count = 0, "A", "R")))
                If Obs.Count > 0 Then Resultado.Add(E(NsCdc, "Observaciones", Obs.Select(Function(o, i) E(NsCdc, "Obs", E(NsCdc, "Code", 1 + i), E(NsCdc, "Msg", o)))))
                Resultado.Add(E(NsCdc, "FchProceso", Date.Now.ToString("yyyyMMddHHmmss")))
            End If
        End If
        Return E(NsCdc, Nombre & "Response", Resultado)
    End Function

End Module
