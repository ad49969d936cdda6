' Checks whether the voucher entered on the form already exists in the [VISTA CP] view, and turns
' the form's editable areas on or off. COMPROBANTE_DUPLICADO maps the displayed voucher type to a
' short code, builds a filter that depends on EsProveedor, and counts matching rows through
' CANTIDAD_REGISTROS. HABILITAR_FORM and DESHABILITAR_FORM set the Enabled flag of the same five
' controls, so a control added to one belongs in the other.
Partial Public Class ComprobantesItem
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Validaciones"

    Private Function COMPROBANTE_DUPLICADO() As Boolean

        Dim SQL As String

        ' Incomplete input, including an entity lookup still showing its placeholder, is reported
        ' as not duplicated rather than queried.
        If txtNroComprobante.Text = "" Or IsDBNull(txtTC.EditValue) Or IsDBNull(GridLookUpEditEntidades.EditValue) Or GridLookUpEditEntidades.Text = "[Elija un Item]" Then
            Return False
        End If

        Dim TC As String
        ' The three retention types jump past this mapping to the query.
        Select Case txtTC.Text

            Case "Factura"
                TC = "FC"
            Case "Nota de Débito"
                TC = "ND"
            Case "Nota de Crédito"
                TC = "NC"
            Case "Retención Ganancias"
                GoTo Salto
            Case "Retención Ingresos Brutos"
                GoTo Salto
            Case "Retención SUSS"
                GoTo Salto
            Case "FCE Factura"
                TC = "FCE"
            Case "FCE Nota de Crédito"
                TC = "NCE"
            Case "FCE Nota de Débito"
                TC = "NDE"

        End Select
Salto:
        Try
        ' Supplier vouchers match within the chosen entity and PROVEEDOR_B=1, while others match
        ' across all entities with PROVEEDOR_B <> 1.
        If EsProveedor = True Then
            ' CInt throws if the booklet or voucher number is not a whole number within Int32;
            ' such input counts as not duplicated.
            SQL = "Select TC,ID_ENTIDAD,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B=1 and TC='" & TC & "' and ID_ENTIDAD=" & GridLookUpEditEntidades.EditValue & " and LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' and TALONARIO=" & CInt(txtNroTalonario.Text) & " and NRO=" & CInt(txtNroComprobante.Text)
        Else
            SQL = "Select TC,LETRA,TALONARIO,NRO,PROVEEDOR_B from [VISTA CP] where PROVEEDOR_B <> 1 and TC='" & TC & "' and LETRA='" & Replace(txtLETRA.Text, "'", "''") & "' and TALONARIO=" & CInt(txtNroTalonario.Text) & " and NRO=" & CInt(txtNroComprobante.Text)
        End If
        Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Return False
        End Try


        ' One or more matching rows mark the voucher as duplicated.
        If CANTIDAD_REGISTROS(SQL) > 0 Then
            Return True
        End If
        Return False
    End Function


#End Region

#Region "Habilitación del formulario"

    Public Sub HABILITAR_FORM()

        GroupControlDATOS.Enabled = True
        GridControlITEMS.Enabled = True
        PanelControlPIE.Enabled = True
        BOTONERA.Enabled = True
        GridLookUpEditLP.Enabled = True
    End Sub

    Public Sub DESHABILITAR_FORM()

        GroupControlDATOS.Enabled = False
        GridControlITEMS.Enabled = False
        PanelControlPIE.Enabled = False
        BOTONERA.Enabled = False
        GridLookUpEditLP.Enabled = False
    End Sub


#End Region

End Class
