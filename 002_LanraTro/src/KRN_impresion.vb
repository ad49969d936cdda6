''' <summary>
''' Sets mImpresionSucursal, the output settings of a report for the active branch, from its row in
''' IMPRESORAS. The text of VIA_IMPRESION picks the mode, and copies and printer name come from two
''' more queries on the same row.
''' </summary>
Module KRN_impresion


    Structure ImpresionSucursal
        Dim NombreImpresora As String
        Dim ViaImpresion As Integer
        Dim Copias As Integer
        Dim ViaPDF As Boolean
    End Structure

    Public mImpresionSucursal As ImpresionSucursal


    Public Sub SETEA_IMPRESORA_SUCURSAL(ByVal Reporte As String)

        Dim sViaImpresion As String

        mImpresionSucursal.ViaPDF = False
        ' Single quotes in Reporte are doubled so the name stays inside the SQL string literal.
        sViaImpresion = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,REPORTE,VIA_IMPRESION from [IMPRESORAS] where ID_SUCURSAL=" & IdSucursalActiva & " and REPORTE='" & Replace(Reporte, "'", "''") & "'", "VIA_IMPRESION")
        If sViaImpresion = "Impresión por Pantalla" Then
            mImpresionSucursal.ViaImpresion = 1
        ElseIf sViaImpresion = "Previo selección de Impresora" Then
            'impresion por ventana de impresoras
            mImpresionSucursal.ViaImpresion = 2
        ElseIf sViaImpresion = "Impresión PDF Directa" Then
            mImpresionSucursal.ViaPDF = True
            mImpresionSucursal.ViaImpresion = 3
        ElseIf sViaImpresion = "Impresión Directa" Then
            mImpresionSucursal.ViaImpresion = 3
        Else
            ' A missing row or any unrecognized text falls back to mode 1, the same as screen
            ' output.
            mImpresionSucursal.ViaImpresion = 1
        End If
        mImpresionSucursal.Copias = CInt(DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,REPORTE,COPIAS from [IMPRESORAS] where ID_SUCURSAL=" & IdSucursalActiva & " and REPORTE='" & Replace(Reporte, "'", "''") & "'", "COPIAS"))
        mImpresionSucursal.NombreImpresora = DEVOLUCION_PRIMARIA_SQL("Select ID_SUCURSAL,REPORTE,IMPRESORA from [IMPRESORAS] where ID_SUCURSAL=" & IdSucursalActiva & " and REPORTE='" & Replace(Reporte, "'", "''") & "'", "IMPRESORA")


    End Sub
End Module
