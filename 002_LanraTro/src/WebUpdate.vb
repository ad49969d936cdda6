' On first activation, the form reads the UPDATE/LAN key from config.ini, runs CONTROL_VERSIONES,
' and compares the local version FVLOCAL with FVSETUP and FVSERVER. If the local version is behind
' the server, the web path shows ActualizacionWWW and may launch UpdateWeb.exe, or, when the setup
' version is also newer, shows ActualizacionReinicio and launches setup.exe; any other key value
' shows ActualizacionLan. Each launching path first deletes the logged-in user through a stored
' procedure. Every outcome closes the form.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.UserSkins
Imports DevExpress.Skins
Imports DevExpress.XtraEditors

Public Class WebUpdate

    ''' <summary>
    ''' Activated fires each time the form regains focus, so this flag limits the check to the first
    ''' activation.
    ''' </summary>
    Private Primera As Boolean = True

    Private IntentosCopias As Integer = 0
    Private ArchivoINI As New KRN_INI.ArchivosIni(USR_VariablesGlobalesProyecto.PathPRG & "config.ini")

    Private Sub WebUpdate_Activated(sender As Object, e As System.EventArgs) _
    Handles Me.Activated
        Try
            If Not Primera Then Exit Sub
            Primera = False

            ' Default "0" picks the web path when the key is missing; any other value picks LAN.
            UpdateLAN = ArchivoINI.GetString("UPDATE", "LAN", "0")

            Application.DoEvents()
            'Hace un control de versiones
            If CONTROL_VERSIONES() Then

                ' Example: FVLOCAL 100 and FVSETUP 105 set mbReiniciar, so the web path runs
                ' setup.exe instead of UpdateWeb.exe. A non-numeric value makes CLng throw,
                ' landing in the outer Catch.
                If CLng(FVLOCAL) < CLng(FVSETUP) Then
                    mbReiniciar = True
                Else
                    mbReiniciar = False
                End If

                'Si hay actualización
                If CLng(FVLOCAL) < CLng(FVSERVER) Then

                    'Verifica si es WEB o LAN
                    If UpdateLAN = "0" Then

                        If Not mbReiniciar Then

                            'Actualiza el Setup
                            ActualizacionWWW.ShowDialog()
                            ActualizacionWWW.Dispose()

                            'Cerrar el UpdateWeb
                            If CerrarSistema Then
                                'Elimina al usuario logueado
                                Dim RPS As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados
                                RPS.prELIMINAR_USUARIO_LOGUEADO()
                                RPS = Nothing

                                ' UpdateWeb.exe only starts if the dialog left CerrarSistema true;
                                ' otherwise control falls through and the form closes.
                                Process.Start(PathPRG & "UpdateWeb.exe")
                                Me.Close()
                                Dispose()
                                Exit Sub
                            End If

                        Else

                            'Actualiza el Setup
                            ActualizacionReinicio.ShowDialog()
                            ActualizacionReinicio.Dispose()
                            ' Set regardless of the dialog's result, since this path always ends
                            ' the application by launching setup.exe.
                            CerrarSistema = True

                            Dim RPSX As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados
                            RPSX.prELIMINAR_USUARIO_LOGUEADO()
                            RPSX = Nothing

                            Process.Start(PathPRG & "setup.exe")
                            Me.Close()
                            Dispose()
                            Exit Sub

                        End If

                    Else

                        ' Reset before the dialog, so a true value afterwards can only come from
                        ' it.
                        CerrarSistema = False

                        Try
                            'Actualiza el Setup
                            ActualizacionLan.ShowDialog()
                            ActualizacionLan.Dispose()

                            Dim RPSR As New KRN_ProcedimientosAlmacenados.ProcedimientosAlmacenados
                            RPSR.prELIMINAR_USUARIO_LOGUEADO()
                            RPSR = Nothing

                            'Cerrar el UpdateWeb
                            If CerrarSistema Then

                                Me.Close()
                                Dispose()
                                End

                            End If

                            ' Reached only when CerrarSistema stayed false; End then terminates
                            ' the process, so the lines after the Try are skipped.
                            Process.Start(PathPRG & "UpdateWeb.exe")
                            Me.Close()
                            Dispose()
                            End
                        Catch
                            ' LAN errors are shown to the user, unlike the outer Catch, and the
                            ' form closes below.
                            XtraMessageBox.Show(Err.Description, "Error de Actualización", MessageBoxButtons.OK)
                            Err.Clear()
                        End Try

                        Me.Close()
                        Dispose()
                        Exit Sub

                    End If

                Else
                    ' No newer server version: restore the cursor and close.
                    Cursor = System.Windows.Forms.Cursors.Default
                    Me.Close()
                    Dispose()
                End If
            End If

            Me.Close()
            Dispose()

        Catch
            ' Any other error is cleared and the form closes without updating.
            Err.Clear()
            Me.Close()
            Dispose()
        End Try
    End Sub

    Private Sub WebUpdate_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) _
        Handles Me.FormClosed
        ArchivoINI = Nothing
    End Sub
End Class
