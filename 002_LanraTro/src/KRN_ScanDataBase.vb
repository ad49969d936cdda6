''' <summary>
''' Runs a fixed sequence through ProcedimientosAlmacenados. prELIMINAR_USUARIO_LOGUEADO runs only
''' when prBUSCAR_PUESTO_LOGUEADO returns true. Then prELIMINAR_USUARIO_ESTADO, prELIMINAR_BLOQUEOS
''' and prSETEAR_ESTADO_CIERRE_SISTEMA(True) run in that order. Any exception stops the remaining
''' calls and is reported under "ScanDataBase0004".
''' </summary>
Module KRN_ScanDataBase

    Public Class ScanDataBase

        Public Sub SCANDATABASE()

            ' Uso de Objetos
            ' Instanciamos a la clase 
            Dim ProcedimientosAlmacenados As New ProcedimientosAlmacenados

            Try

                If ProcedimientosAlmacenados.prBUSCAR_PUESTO_LOGUEADO Then
                    ProcedimientosAlmacenados.prELIMINAR_USUARIO_LOGUEADO()
                End If
                ProcedimientosAlmacenados.prELIMINAR_USUARIO_ESTADO()
                ProcedimientosAlmacenados.prELIMINAR_BLOQUEOS()
                ProcedimientosAlmacenados.prSETEAR_ESTADO_CIERRE_SISTEMA(True)

                ' Liberamos los Objetos

                If ProcedimientosAlmacenados IsNot Nothing Then ProcedimientosAlmacenados = Nothing
            Catch
                PROCESAR_ERROR("ScanDataBase0004", Err.Number, Err.Description, True, False)
                Err.Clear()
            End Try

        End Sub

    End Class

End Module
