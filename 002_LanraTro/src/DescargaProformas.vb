' Downloads the pending online proformas for this workshop into the local database and pulls their
' photos off an FTP server. A timer tick runs the download once and then closes the form.
' DESCARGAR_PROFORMAS_WS reads the pending rows from MySQL and inserts each one that is missing
' locally. It then calls listarFTP_FOTOS_PRO to fetch and remove that vehicle's photos, and only
' after that flags the online row as downloaded. Both routines share the form's progress bar and
' status text box, and call Application.DoEvents so the form keeps repainting during the long
' loops.
Imports System.IO
Imports DevExpress.XtraEditors
Imports System.Threading

''' <summary>
''' Form that performs one download pass per timer tick; each step that fails shows its own message
''' and makes the calling function return False.
''' </summary>
Public Class DescargaProformas
    ''' <summary>
    ''' Returns True only after every row read has been handled. The first failed insert, photo
    ''' transfer or online update stops the pass and returns False.
    ''' </summary>
    Public Function DESCARGAR_PROFORMAS_WS() As Boolean
        Dim MyCodTaller As String = LEER_VARIABLE("WS")

        ' Counts the pending rows before the reader runs, only to size the progress bar. With no
        ' pending rows the If branch ends without a Return, so the function yields False, the
        ' default Boolean.
        Dim CantidadRegistros As Integer = CInt(CANTIDAD_REGISTROS_MYSQL_WS("SELECT COUNT(CODTALLER) AS cant FROM `proformas` WHERE DESCARGADA=0 and CODTALLER = '" & LEER_VARIABLE("WS").Replace("'", "''") & "'"))
        If CantidadRegistros < 1 Then
            PanelCentral.ACTUALIZAR_MIS_INDICADORES()
            PanelCentral.TimerBALIZA.Enabled = False
        Else
            ' Value starts at 1 and goes up once per row read. With 3 pending rows, Maximum is 4,
            ' the text reads "Descargando 1 de 3" first, and Value reaches 4 after the third row.
            ProgressBar2.Maximum = CantidadRegistros + 1
            ProgressBar2.Value = 1
            ProgressBar2.Visible = True
            ProgressBar2.Refresh()

            Try
                Dim FuncionesGenerales As New KRN_FuncionesGenerales.FuncionesGenerales
                Dim cn As New MySql.Data.MySqlClient.MySqlConnection(KRN_MySQLLanratro.CadenaConexionMySQLLanraTro)
                Dim cm As New MySql.Data.MySqlClient.MySqlCommand
                cn.Open()
                ' The LEFT JOIN keeps a proforma even when its ID_SEGURO has no insurer row. In
                ' that case SEGURO is DBNull, which ToString turns into an empty string in the
                ' insert.
                cm = New MySql.Data.MySqlClient.MySqlCommand("SELECT l.ID_PRO, l.DESCARGADA, l.`FECHA_PRO`, l.ID_SEGURO, l.PATENTE,l.INTERESADO,l.TELEFONOS,l.EMAIL, t.`SEGURO`,l.CODTALLER,l.`ASESOR`,l.`COBERTURA`,l.`MONTOFRANQUICIA`,l.`MARCA`,l.`MODELO`,l.`ANIO` FROM proformas AS l LEFT JOIN seguros AS t ON l.ID_SEGURO = t.ID_SEGURO WHERE DESCARGADA=0 and l.CODTALLER = @CodTaller", cn)
                cm.Parameters.AddWithValue("@CodTaller", MyCodTaller)
                Dim dr As MySql.Data.MySqlClient.MySqlDataReader = cm.ExecuteReader()

                Dim MyResultado As String
                ' An empty reader skips straight to the cleanup below, and the function returns
                ' True.
                If dr.HasRows = False Then
                Else
                    Application.DoEvents()
                    PantallaPrincipal.Cursor = Cursors.WaitCursor
                    Application.DoEvents()

                    txtFicheroXLS.Text = "Procesando Proformas ..."
                    txtFicheroXLS.Refresh()

                    Dim Patente As String
                    Dim Referencia As String

                    While dr.Read()
                        txtFicheroXLS.Text = "Descargando " & ProgressBar2.Value.ToString & " de " & CantidadRegistros & " proforma/s."
                        txtFicheroXLS.Refresh()

                        Application.DoEvents()
                        ' Checks the local store, which uses bracketed table names unlike the
                        ' MySQL source. A row already stored locally only advances the progress
                        ' bar, and its online DESCARGADA flag is left unchanged.
                        If CANTIDAD_REGISTROS("Select ID_PRO from [PROFORMAS] where ID_PRO=" & dr.Item("ID_PRO")) > 0 Then
                            'Solicitud existe en local
                        Else
                            'solicitud no existe en local, graba la proforma
                            Patente = dr.Item("PATENTE")

                            Try
                                ' The reference joins a value from CONTROL_CLAVE with the online
                                ' ID_PRO. It also names the local folder that listarFTP_FOTOS_PRO
                                ' saves this proforma's photos into.
                                Referencia = "PRO-X-" & MASCARA_CEROS(CInt(CONTROL_CLAVE("TAL_PRO", "N")), 4) & "-" & MASCARA_CEROS(dr.Item("ID_PRO"), 8)

                                ' Text fields have single quotes doubled and are upper-cased, with
                                ' EMAIL lower-cased. FECHA_RECEP takes the server date, and
                                ' PRESUPUESTADA always starts at 0.
                                MyResultado = "insert into [PROFORMAS] (ID_PRO,FECHA_PRO,FECHA_RECEP,REFERENCIA,PATENTE,INTERESADO,TELEFONOS,EMAIL,SEGURO,CODTALLER,PRESUPUESTADA,ID_SEGURO,ASESOR,COBERTURA,MONTOFRANQUICIA,MARCA,MODELO,ANIO) values (" & dr.Item("ID_PRO") & ",'" & _
                                    CType(dr.Item("FECHA_PRO"), Date) & "','" & _
                                    FuncionesGenerales.DEVOLVER_FECHA_SERVER(True) & "','" & _
                                    Referencia & "','" & _
                                    Patente.Replace("'", "''") & "','" & _
                                    dr.Item("INTERESADO").ToString.ToUpper.Replace("'", "''") & "','" & _
                                    dr.Item("TELEFONOS").ToString.Replace("'", "''") & "','" & _
                                    dr.Item("EMAIL").ToString.ToLower.Replace("'", "''") & "','" & _
                                    dr.Item("SEGURO").ToString.ToUpper.Replace("'", "''") & "','" & _
                                    dr.Item("CODTALLER").ToString.Replace("'", "''") & "'," & _
                                    0 & "," & _
                                    CType(dr.Item("ID_SEGURO"), Integer) & ",'" & _
                                    dr.Item("ASESOR").ToString.ToUpper.Replace("'", "''") & "','" & _
                                    dr.Item("COBERTURA").ToString.ToUpper.Replace("'", "''") & "'," & _
                                    FORMATO_IMPORTE(dr.Item("MONTOFRANQUICIA").ToString) & ",'" & _
                                    dr.Item("MARCA").ToString.ToUpper.Replace("'", "''") & "','" & _
                                    dr.Item("MODELO").ToString.ToUpper.Replace("'", "''") & "'," & _
                                    dr.Item("ANIO") & ")"
                                Application.DoEvents()
                                If Not EJECUTAR_SQL(MyResultado) Then
                                    ' EJECUTAR_SQL has shown the error; the request stays pending online.
                                    Return False
                                Else
                                    Application.DoEvents()
                                    txtFicheroXLS.Text = "Procesando Fotos ..."
                                    txtFicheroXLS.Refresh()

                                    'DESCARGAR FOTOS DE LA PROFORMAS:
                                    Application.DoEvents()

                                    ' Photos are fetched only after the local insert succeeded, with the FTP login of config.ini [FTP].
                                    Dim ArchivoINI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
                                    ' Photos are matched on the server by workshop code and plate,
                                    ' then stored under this proforma's reference.
                                    If Not listarFTP_FOTOS_PRO(Patente, Referencia, "ftp://ftp.talleres.example/public_html/app/server/php/files/", ArchivoINI.GetString("FTP", "PRO_USUARIO", ""), ArchivoINI.GetString("FTP", "PRO_CLAVE", "")) Then
                                        ' The local row goes again, so the next run stores the request
                                        ' anew and fetches the photos left on the server.
                                        EJECUTAR_SQL_PARAMETROS("delete from [PROFORMAS] where ID_PRO=@p0", dr.Item("ID_PRO"))
                                        Return False
                                    End If
                                End If

                                Application.DoEvents()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                                ' The error ends the download here. The online row is then never
                                ' set to DESCARGADA=1, so the request stays pending for the next
                                ' run.
                                Return False
                            End Try

                            Application.DoEvents()

                            Application.DoEvents()
                            ' This step runs last, after the local insert and the photo transfer.
                            ' A failure before it leaves the request pending online and not stored
                            ' locally. If this step fails, the ID_PRO check above stops a second
                            ' local insert when it is downloaded again.
                            If Not MODIFICAR_DATOS_LANRATRO("UPDATE `proformas` SET DESCARGADA=1 WHERE ID_PRO = '" & dr.Item("ID_PRO") & "'") Then
                                Return False
                            End If
                        End If

                        Application.DoEvents()
                        ' Restores the default cursor at the end of each row, whether or not the
                        ' row was inserted.
                        PantallaPrincipal.Cursor = Cursors.Default
                        Application.DoEvents()
                        ProgressBar2.Value += 1
                        ProgressBar2.Refresh()
                        Application.DoEvents()
                    End While
                End If

                txtFicheroXLS.Text = "..."
                ProgressBar2.Visible = False
                cn.Close()

                FuncionesGenerales = Nothing
                Return True
            Catch myerror As MySql.Data.MySqlClient.MySqlException
                ' MySQL errors are reported separately so the server error number is shown. Any
                ' other error falls to the general handler below.
                MessageBox.Show("Error " & myerror.Number & " has occurred: " &
                myerror.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Resets the legacy Err object so no stale error state remains after the handled
                ' exception.
                Err.Clear()
                Return False
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        End If
    End Function
#Region "LISTAR FTP"
    ''' <summary>
    ''' Lists the FTP folder in dir and downloads every photo for this workshop and plate into the
    ''' local PRO folder under Referencia. Each downloaded photo is then deleted from the server's
    ''' full, thumbnail and medium folders and flagged as fetched in the online fotos table. Returns
    ''' False on any exception.
    ''' </summary>
    Public Function listarFTP_FOTOS_PRO(ByVal Patente As String, ByVal Referencia As String, ByVal dir As String, ByVal user As String, ByVal pass As String) As Boolean
        Try
            Dim i As Integer
            Dim MyContador As Integer = 0
            Dim request As System.Net.FtpWebRequest = Net.WebRequest.Create(dir)
            Dim credenciales As New Net.NetworkCredential(user, pass)

            request.Credentials = credenciales
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectoryDetails
            ' This second assignment replaces the first, so the request returns a plain name list
            ' rather than detailed entries.
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory


            Dim response As System.Net.FtpWebResponse = request.GetResponse()
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            Dim lst As String = sr.ReadToEnd()
            sr.Close()

            Dim MyPATENTE As String = Patente
            ' Double quotes become single quotes so the split marker below, written with single
            ' quotes, matches the listing whichever quote style it uses.
            lst = Replace(lst, """", "'")
            Dim MyStartSTR As String = LEER_VARIABLE("WS") & "_"
            ' If the marker never appears, Split returns a single element, and the listing is
            ' handled as a plain name list in the first branch.
            Dim Files() As String = Split(lst, "<tr class='entry'><td class='icon'><a href='" & MyStartSTR & MyPATENTE)
            Dim MyGrid As String

            Dim MyVectorFile() As String

            If Not Directory.Exists(PARAMETRO_SISTEMA("P_IMG") & "PRO") Then
                Directory.CreateDirectory(PARAMETRO_SISTEMA("P_IMG") & "PRO")
                Thread.Sleep(250)
            End If

            If Files.Length = 1 Then
                Dim SqlFilesBAK As Generic.List(Of String)

                ' Drops the first 7 characters and splits the remainder into lines. A listing
                ' shorter than 7 characters makes Substring throw, which returns False through the
                ' handler.
                SqlFilesBAK = New Generic.List(Of String)(Split(Replace(lst.Substring(7, Len(lst) - 7), vbCrLf, "?"), "?"))
                For i = 0 To SqlFilesBAK.Count - 1
                    Application.DoEvents()
                    ' Only names that start with PRO_, pass the file-name check and contain
                    ' WS_plate_ are processed, so other vehicles' photos on the server are left
                    ' untouched.
                    If SqlFilesBAK.Item(i).StartsWith("PRO_") AndAlso EsNombreArchivoValido(SqlFilesBAK.Item(i)) Then
                        If SqlFilesBAK.Item(i).Contains(LEER_VARIABLE("WS") & "_" & MyPATENTE & "_") Then
                            MyContador += 1
                            txtFicheroXLS.Text = "Procesando Foto " & MyContador & " , Patente " & MyPATENTE
                            txtFicheroXLS.Refresh()

                            ' A photo is skipped when a matching local file or .bak copy exists at
                            ' the checked path. A skipped photo is neither downloaded nor removed
                            ' from the server.
                            If Not File.Exists(PARAMETRO_SISTEMA("P_IMG") & Referencia & SqlFilesBAK.Item(i) & ".bak") And Not File.Exists(PARAMETRO_SISTEMA("P_IMG") & Referencia & SqlFilesBAK.Item(i)) Then
                                'DESCARGO FOTO
                                My.Computer.Network.DownloadFile("ftp://ftp.talleres.example/public_html/app/server/php/files/" & SqlFilesBAK.Item(i), PARAMETRO_SISTEMA("P_IMG") & "\PRO\" & Referencia & "\" & SqlFilesBAK.Item(i), user, pass)

                                ' Deletion follows the download, so a failed download throws
                                ' before anything is removed from the server.
                                Dim clase As New ClaseFTP("ftp.talleres.example", user, pass)
                                clase.eliminarFichero("ftp://ftp.talleres.example/public_html/app/server/php/files/" & SqlFilesBAK.Item(i))
                                Thread.Sleep(50)
                                clase.eliminarFichero("ftp://ftp.talleres.example/public_html/app/server/php/files/thumbnail/" & SqlFilesBAK.Item(i))
                                Thread.Sleep(50)
                                clase.eliminarFichero("ftp://ftp.talleres.example/public_html/app/server/php/files/medium/" & SqlFilesBAK.Item(i))
                                clase = Nothing
                                Thread.Sleep(50)

                                ' A failure to flag the photo online only shows a warning. The
                                ' loop goes on, and the function can still return True.
                                If Not MODIFICAR_DATOS_WS("UPDATE `fotos` SET bajada_b = 1 WHERE foto='" & Path.GetFileName(SqlFilesBAK.Item(i)).Replace("'", "''") & "'") Then
                                    XtraMessageBox.Show("Se encontró un error al intentar eliminar las fotos de la nube.", "Mysql", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If

                            End If
                        End If
                    End If
                Next
            Else
                For i = 1 To Files.Length - 1
                    Thread.Sleep(50)
                    MyGrid = Files(i)
                    ' Splits the entry on single quotes and takes the eleventh field as the file
                    ' name.
                    MyVectorFile = Split(MyGrid, "'")

                    If EsNombreArchivoValido(MyVectorFile(10)) AndAlso Not File.Exists(PARAMETRO_SISTEMA("P_IMG") & "PRO\" & Referencia & "\" & MyVectorFile(10)) Then
                        'DESCARGO FOTO
                        My.Computer.Network.DownloadFile("ftp://ftp.talleres.example/public_html/app/server/php/files/" & MyVectorFile(10), PARAMETRO_SISTEMA("P_IMG") & "\PRO\" & Referencia & "\" & MyVectorFile(10), user, pass)

                        Dim clase As New ClaseFTP("ftp.talleres.example", user, pass)
                        clase.eliminarFichero("ftp://ftp.talleres.example/public_html/app/server/php/files/" & MyVectorFile(10))
                        Thread.Sleep(50)
                        clase.eliminarFichero("ftp://ftp.talleres.example/public_html/app/server/php/files/thumbnail/" & MyVectorFile(10))
                        Thread.Sleep(50)
                        clase.eliminarFichero("ftp://ftp.talleres.example/public_html/app/server/php/files/medium/" & MyVectorFile(10))
                        clase = Nothing
                        Thread.Sleep(50)

                        If Not MODIFICAR_DATOS_WS("UPDATE `fotos` SET bajada_b = 1 WHERE foto='" & Path.GetFileName(MyVectorFile(10)).Replace("'", "''") & "'") Then
                            XtraMessageBox.Show("Se encontró un error al intentar eliminar las fotos de la nube.", "Mysql", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If
                Next
            End If
            Return True
        Catch ex As Exception
            ' Errors are shown and return False. The caller then leaves the proforma pending online,
            ' so the photos left on the server are fetched on the next run.
            XtraMessageBox.Show("Hubo un error al descargar las fotos, inténtelo nuevamente o comuníquese con el administrador.", "Actualizaciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The timer is switched off first because the DoEvents calls inside the download would
    ''' otherwise let another tick start a second pass. The form closes after one pass whatever the
    ''' result.
    ''' </summary>
    Private Sub TimerDESCARGA_Tick(sender As Object, e As EventArgs) Handles TimerDESCARGA.Tick
        TimerDESCARGA.Enabled = False
        DESCARGAR_PROFORMAS_WS()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rejects null or empty names, any character invalid in a file name (which includes path
    ''' separators), and the "." and ".." entries. This keeps a listed name from reaching outside
    ''' the target folder locally or on the server; for example, "..\x.jpg" fails the character
    ''' check.
    ''' </summary>
    Private Shared Function EsNombreArchivoValido(ByVal nombre As String) As Boolean
        If String.IsNullOrEmpty(nombre) Then Return False
        If nombre.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return False
        Return nombre <> "." AndAlso nombre <> ".."
    End Function
End Class
