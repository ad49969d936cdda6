' Every reported error is first logged through the shared LOG object, then optionally shown in a
' critical message box titled with the running assembly's path, and optionally ends the whole
' process with End once the log reference is cleared.
Imports System.Reflection

Module KRN_ManejoDeErrores

    Public Sub PROCESAR_ERROR(ByVal CodInternoArchivoError As String, ByVal NroError As String, _
                              ByVal Descripcion As String, Optional ByVal MostrarMensaje As Boolean = True, Optional ByVal FinalizarSistema As Boolean = False)

        USR_VariablesGlobalesProyecto.LOG.GUARDAR_LOG(CodInternoArchivoError, NroError, Descripcion)

        If MostrarMensaje Then
            MsgBox(CodInternoArchivoError & " // " & Descripcion, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error " & Assembly.GetExecutingAssembly().Location.ToString)
        End If

        If FinalizarSistema Then
            USR_VariablesGlobalesProyecto.LOG = Nothing
            End
        End If

    End Sub

End Module
