' Adds or removes one article line in a package (PAQ ITEMS) or a budget (PRE ITEMS), depending on
' whether the AbmPaquetes form is open, according to the checked state of the control passed as
' sender. ENVIA_ITEM_A_PRESUPUESTO drives the flow. It first resolves the article id into the
' shared field IdArticuloSeleccionado, then calls EXISTE_ITEM_PRESUPUESTO, which reads that field
' together with IdPreRepuestos. For that reason the field must be set before the existence check
' runs.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Partial Public Class EsquemaAuto
    Inherits DevExpress.XtraEditors.XtraForm

    'Funcion que permite su revision si un item en caso de estar tildado ya existe o no
    Private Function EXISTE_ITEM_PRESUPUESTO() As Boolean
        ' Counts matching rows for the current IdPreRepuestos and IdArticuloSeleccionado, so the
        ' caller must set IdArticuloSeleccionado first. Any count above zero, duplicates included,
        ' returns True.
        If EstaAbierto(AbmPaquetes) Then
            If Not CANTIDAD_REGISTROS("Select ID_PAQ,ID_ARTICULO from [PAQ ITEMS] WHERE ID_PAQ=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado) > 0 Then
                Return False
            Else
                Return True
            End If
        Else
            If Not CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] WHERE ID_PRE=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado) > 0 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Unlike the existence check, this deletes by the id passed in rather than by
    ''' IdArticuloSeleccionado, and removes every matching row.
    ''' </summary>
    Private Sub ELIMINAR_ITEM_PRESUPUESTO(ByVal IdArticulo As String)
        If EstaAbierto(AbmPaquetes) Then
            EJECUTAR_SQL("Delete from [PAQ ITEMS] where ID_PAQ=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticulo)
        Else
            EJECUTAR_SQL("Delete from [PRE ITEMS] WHERE ID_PRE=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticulo)
        End If
        Threading.Thread.Sleep(100)
    End Sub

    Private Sub ENVIA_ITEM_A_PRESUPUESTO(ByVal sender As Object, ByVal Indice As Integer)
        Dim ClaseArticulo As String = ""
        ' The first letter of the control name is the article class, C or R. The article code is
        ' that letter, then "-X", then the caption: a control "C..." with caption "12" gives "C-X12".
        ClaseArticulo = Mid(sender.NAME, 1, 1)
        ' When the control is checked, AGREGA_NUEVO_ITEM_A_TABLA is called only if no ARTICULOS
        ' row has the built code; apostrophes are doubled for the SQL literal.
        If sender.checked Then
            If CANTIDAD_REGISTROS("Select CODIGO from [ARTICULOS] where CODIGO='" & Replace(ClaseArticulo & "-X" & sender.TEXT, "'", "''") & "'") <= 0 Then
                AGREGA_NUEVO_ITEM_A_TABLA(sender, Indice)
                Threading.Thread.Sleep(100)
            End If
        Else
            IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", ClaseArticulo & "-X" & sender.TEXT, True)
            If EstaAbierto(AbmPaquetes) Then
                ' When unchecked, a row is deleted only if exactly one matches, and the sub then
                ' exits. With zero or two matches it falls through; with two, the existence check
                ' returns True and nothing further happens.
                If CANTIDAD_REGISTROS("Select ID_PAQ,ID_ARTICULO from [PAQ ITEMS] WHERE ID_PAQ=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado) = 1 Then
                    EJECUTAR_SQL("Delete from [PAQ ITEMS] where ID_PAQ=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado)
                    Exit Sub
                End If
            Else
                If CANTIDAD_REGISTROS("Select ID_PRE,ID_ARTICULO from [PRE ITEMS] WHERE ID_PRE=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado) = 1 Then
                    EJECUTAR_SQL("Delete from [PRE ITEMS] where ID_PRE=" & IdPreRepuestos & " AND ID_ARTICULO=" & IdArticuloSeleccionado)
                    Exit Sub
                End If
            End If
        End If

        ' Both branches reach here, so the id is looked up again. A result of "..." is treated as
        ' a failed lookup, and the single-button box always ends in Exit Sub.
        IdArticuloSeleccionado = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "ID_ARTICULO", ClaseArticulo & "-X" & sender.TEXT, True)
        If IdArticuloSeleccionado = "..." Then
            If XtraMessageBox.Show("Hubo error al intentar obtener el id de artículo, por favor comuníquese con el administrador.", "Validación", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
        End If
        ' A row is inserted only when none exists and the control is still checked; an unchecked
        ' control that reaches this point does nothing.
        If Not EXISTE_ITEM_PRESUPUESTO() Then
            If sender.checked Then
                Dim Precio As Double
                ' With parameter CRPR set to "S", the price is PRECIO_VENTA times 1.21, so 100
                ' becomes 121; otherwise the price is 0.
                If PARAMETRO_SISTEMA("CRPR") = "S" Then
                    Precio = DEVOLUCION_PRIMARIA("ARTICULOS", "CODIGO", "PRECIO_VENTA", ClaseArticulo & "-X" & sender.TEXT, True) * 1.21
                Else
                    Precio = 0.00
                End If
                Try
                    If EstaAbierto(AbmPaquetes) Then
                        ' PORC_IVA is always 21, while IVA and TOTAL are stored as 0. NombreAutoparte(Indice)
                        ' supplies the description.
                        EJECUTAR_SQL("insert into [PAQ ITEMS] (ID_PAQ,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & IdPreRepuestos & "," & IdArticuloSeleccionado & ",'" & Replace(NombreAutoparte(Indice), "'", "''") & "'," & FORMATO_IMPORTE(Precio) & ",1,21,0,0,0,0," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "N/A", True) & ")")
                    Else
                        ' Same column layout as the package insert, with CANTIDAD 1 and ID_ACCION
                        ' taken from the ACCIONES row whose ACCION is "N/A".
                        EJECUTAR_SQL("insert into [PRE ITEMS] (ID_PRE,ID_ARTICULO,DESCRIPCION,PUNIT,CANTIDAD,PORC_IVA,IVA,TOTAL,ID_PH,FUERA_B,ID_ACCION) values (" & IdPreRepuestos & "," & IdArticuloSeleccionado & ",'" & Replace(NombreAutoparte(Indice), "'", "''") & "'," & FORMATO_IMPORTE(Precio) & ",1,21,0,0,0,0," & DEVOLUCION_PRIMARIA("ACCIONES", "ACCION", "ID_ACCION", "N/A", True) & ")")
                    End If
                Catch ex As Exception
                    ' The new exception carries only the text of the original, not the original as
                    ' an inner exception.
                    Throw New Exception("system row: " & ex.ToString)
                End Try
            End If
        End If
    End Sub

End Class
