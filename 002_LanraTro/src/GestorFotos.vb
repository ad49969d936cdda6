' Shows the photos stored in the FOTOS table for the current record (NroPropiedad) as a one-group
' gallery, and lets the user add, delete or download more photos. CreateDataTableFOTOS fills the
' form-level tblFotos, and CARGAR_FOTOS turns each of its rows into a loaded image and a gallery
' item. The Load handler must call CreateDataTableFOTOS with False first so the four columns
' exist; later calls pass True and only replace the rows. Each image's Tag carries its file path,
' which the click and delete handlers read back to find the file and its database row. Images are
' disposed before the gallery is rebuilt or the form closes.
Imports System.IO
Imports System.Data.SqlClient
Imports DevExpress.XtraBars.Ribbon


Public Class GestorFotos
    Dim IndiceActual As String
    ''' <summary>
    ''' Path of the last clicked or deleted photo, read from the gallery image's Tag.
    ''' </summary>
    Dim ArchivoSeleccionado As String

    ''' <summary>
    ''' In-memory copy of this record's FOTOS rows; it is shared by every load and is what
    ''' CreateDataTableFOTOS returns.
    ''' </summary>
    Dim tblFotos As New DataTable("FOTOS")
    ''' <summary>
    ''' Column names in table order; CreateRow sizes its array from this length and fills the same
    ''' four positions.
    ''' </summary>
    Dim Campos() As String = {"ID_FOTO", "REFERENCIA", "PATH_ARCHIVO", "NOTAS"}

    ''' <summary>
    ''' Loads the whole image only to read its size; on any failure (missing file, not an image) it
    ''' returns False and leaves Width and Height unchanged.
    ''' </summary>
    Private Function GetJPEGSize(ByVal Filename As String, ByRef Width As Integer, ByRef Height As Integer) As Boolean
        Try
            Dim I As Image = Drawing.Image.FromFile(Filename)
            Width = I.Width
            Height = I.Height
            ' Disposing releases the file, which Image.FromFile keeps open while the image lives.
            I.Dispose()
            Return True
        Catch
            Return False
        End Try
    End Function

    Private Sub ClearImages()
        Dim Item As DevExpress.XtraBars.Ribbon.GalleryItem

        ' The count check guards Groups(0), which does not exist before the first load.
        If GalleryControl1.Gallery.GetAllItems.Count > 0 Then

            For Each Item In GalleryControl1.Gallery.Groups(0).Items
                If Item.Image IsNot Nothing Then
                    Item.Image.Dispose()
                    Item.Image = Nothing
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Unlike ClearImages, this walks every group, disposes caption controls as well as images, and
    ''' then removes the groups so CARGAR_FOTOS can build a fresh one.
    ''' </summary>
    Private Sub ClearGalleryAndImages()

        Dim Group As GalleryItemGroup
        Dim Item As GalleryItem

        For Each Group In GalleryControl1.Gallery.Groups
            If Group.CaptionControl IsNot Nothing Then
                Group.CaptionControl.Dispose()
                Group.CaptionControl = Nothing
            End If
            For Each Item In Group.Items
                If Item.Image IsNot Nothing Then
                    Item.Image.Dispose()
                    Item.Image = Nothing
                End If
            Next

        Next

        GalleryControl1.Gallery.Groups.Clear()

    End Sub


    ''' <summary>
    ''' Works in two passes: first it loads every image behind a progress form, and only then it
    ''' clears the old gallery and adds one item per row. The item at position J therefore always
    ''' matches table row J.
    ''' </summary>
    Private Sub CARGAR_FOTOS()


        Me.CreateDataTableFOTOS(True)


        Dim DatosArchivo As String

        ' With zero rows the bounds are 0 To -1, which gives an empty array, and both loops are
        ' skipped.
        Dim Imagenes(0 To tblFotos.Rows.Count - 1) As Drawing.Image
        Dim J As Integer


        Dim FormProgress As New CamposNet.ProgressForm
        FormProgress.ProgressControl.Maximum = tblFotos.Rows.Count - 1
        FormProgress.ProgressControl.ProgressText = "Procesando Fotos"
        Application.DoEvents()

        FormProgress.Show(GalleryControl1)

        For J = 0 To tblFotos.Rows.Count - 1
            Application.DoEvents()

            DatosArchivo = tblFotos.Rows(J).Item("PATH_ARCHIVO").ToString
            Imagenes(J) = AsignarImagenItem(DatosArchivo)

            If Imagenes(J) IsNot Nothing Then
                ' Tag is set only on images that loaded; ItemClick and "Eliminar" rely on it to
                ' get the file path back.
                Imagenes(J).Tag = tblFotos.Rows(J).Item("PATH_ARCHIVO").ToString
            End If

            FormProgress.ProgressControl.Value += 1
        Next


        FormProgress.Close()



        ClearGalleryAndImages()

        Dim Group As GalleryItemGroup = New GalleryItemGroup
        Group.Caption = "Fotos Asociadas"

        GalleryControl1.Gallery.Groups.Add(Group)

        GalleryControl1.Gallery.ShowItemText = False


        Application.DoEvents()

        For J = 0 To tblFotos.Rows.Count - 1
            ' The caption is the file name alone, and the description is the NOTAS text; captions
            ' stay hidden because ShowItemText is False.
            Group.Items.Add(New DevExpress.XtraBars.Ribbon.GalleryItem(Imagenes(J), System.IO.Path.GetFileName(tblFotos.Rows(J).Item("PATH_ARCHIVO").ToString), tblFotos.Rows(J).Item("NOTAS").ToString))
        Next

        ' Button 0 is shown only while the gallery holds at least one photo.
        If GalleryControl1.Gallery.GetAllItems.Count > 0 Then
            Me.BOTONERA.Properties.Buttons(0).Visible = True
        Else
            Me.BOTONERA.Properties.Buttons(0).Visible = False
        End If


    End Sub

    ''' <summary>
    ''' With Refrescar False it adds the columns, so it must run that way only once; a second call
    ''' would add duplicate column names. With True it empties the rows and then queries again.
    ''' </summary>
    Public Function CreateDataTableFOTOS(ByVal Refrescar As Boolean) As DataTable

        Dim w As Integer = 0


        If Refrescar = False Then


            tblFotos.Columns.Add(Campos(w), GetType(Integer))
            w += 1

            tblFotos.Columns.Add(Campos(w), GetType(String))
            w += 1

            tblFotos.Columns.Add(Campos(w), GetType(String))
            w += 1

            tblFotos.Columns.Add(Campos(w), GetType(String))


        Else

            tblFotos.Rows.Clear()

        End If

        Dim sql As String

        sql = "Select * from [FOTOS] where REFERENCIA=@REFERENCIA"

        Dim con As New SqlConnection(CadenaConexionSQLWindows)
        Dim da As New SqlDataAdapter(sql, con)
        ' A Nothing NroPropiedad is sent as an empty string, so the query returns no rows instead
        ' of failing on a null parameter.
        da.SelectCommand.Parameters.AddWithValue("@REFERENCIA", If(NroPropiedad, String.Empty))

        Dim ds As New DataSet("consulta")


        Try

            Try
                'Abrimos la conexión
                con.Open()
            Catch ex As Exception
                ' The error is reported and execution continues; the state check below decides
                ' whether to read.
                PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
            End Try


            ' If Open failed, the error is reported and the table comes back with no rows.
            If con.State = System.Data.ConnectionState.Open Then

                Try
                    da.Fill(ds, "consulta")

                    ' The connection is closed as soon as Fill has copied the rows into the
                    ' DataSet.
                    con.Close()
                    Dim i As Integer

                    For i = 0 To ds.Tables("consulta").Rows.Count - 1
                        tblFotos.Rows.Add(Me.CreateRow("FOTOS", ds.Tables("consulta").Rows(i)))
                    Next i

                Catch ex As Exception
                    PROCESAR_ERROR("CreateDataTable", Err.Number, ex.Message, True, False)
                End Try
            End If

            ds.Dispose()
            da.Dispose()
            con.Dispose()

        Catch
            PROCESAR_ERROR("CreateDataTable", Err.Number, Err.Description, True, False)
            Err.Clear()
        End Try


        ' The same shared table is returned, not a copy, so callers see later refreshes.
        Return tblFotos

    End Function

    ''' <summary>
    ''' Copies the four FOTOS columns by name into an array in Campos order, ready for Rows.Add.
    ''' Tabla is not used, and a row lacking any of these columns throws.
    ''' </summary>
    Public Function CreateRow(ByVal Tabla As String, ByVal dr As System.Data.DataRow) As Object()


        Dim w(0 To Campos.Length - 1) As Object


        w(0) = dr("ID_FOTO")

        w(1) = dr("REFERENCIA")

        w(2) = dr("PATH_ARCHIVO")

        w(3) = dr("NOTAS")

        Return w

    End Function

    Private Sub GalleryControlGallery1_ItemDoubleClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemClickEventArgs) Handles GalleryControl1.Gallery.ItemDoubleClick

        ' The gallery form stays hidden while the viewer is shown modally and reappears after it
        ' closes.
        Me.Visible = False
        PresupuestosFotos.Dispose()
        PresupuestosFotos.ShowDialog()
        PresupuestosFotos.Dispose()
        Me.Visible = True


    End Sub

    ''' <summary>
    ''' Loads the image through a read-only stream and tags it with its path; any error is swallowed
    ''' and P keeps its previous image.
    ''' </summary>
    Public Sub AsignarImagenPictureBox(ByVal P As PictureBox, ByVal PathArchivo As String)

        Try

            Dim W As New System.IO.FileStream(PathArchivo, IO.FileMode.Open, FileAccess.Read)

            P.Image = System.Drawing.Image.FromStream(W)

            P.Image.Tag = PathArchivo

            W.Close()
            W.Dispose()

        Catch

        End Try
    End Sub


    Private Sub GestorFotos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the images so their files are no longer held once the form closes.
        ClearImages()
    End Sub

    ''' <summary>
    ''' Fetches from the web service's FTP folder dir the photos named for this record (NroPropiedad)
    ''' that are not here yet, and adds each one like "Agregar" does, numbered after the last one.
    ''' Servidor (1 or 2) tells the two servers' copies apart.
    ''' </summary>
    Private Sub listarFTP_FOTOS(ByVal dir As String, ByVal Servidor As Integer)
        Try
            Dim request As System.Net.FtpWebRequest = Net.WebRequest.Create(dir)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            Dim lst As String
            Using response As System.Net.FtpWebResponse = request.GetResponse()
                Using sr As New StreamReader(response.GetResponseStream())
                    lst = sr.ReadToEnd()
                End Using
            End Using
            Dim foto As Integer = 0
            ' Normalising CRLF to LF lets the split work whichever line ending the server sends.
            For Each Archivo As String In Split(Replace(lst, vbCrLf, vbLf), vbLf)
                ' GetFileName drops any folder prefix the listing may include.
                Archivo = Path.GetFileName(Archivo.Trim)
                If Archivo.StartsWith(NroPropiedad & "_") Then
                    ' Prefixing the server number keeps same-named files from the two servers
                    ' apart; an existing temp copy counts as already imported and is skipped.
                    Dim Local As String = Path.Combine(Path.GetTempPath(), Servidor & "_" & Archivo)
                    If Not File.Exists(Local) Then
                        My.Computer.Network.DownloadFile(dir & Archivo, Local)
                        ' foto is not reset between files, so the search continues from the last
                        ' free slot. For example, if -00 and -01 exist, the first download gets 2
                        ' and the next search starts from 2.
                        While File.Exists(PathIMGFOTOS & NroPropiedad & "\" & NroPropiedad & "-" & USR_SQL.MASCARA_CEROS(foto.ToString, 2) & ".jpg")
                            foto += 1
                        End While
                        INGRESAR_FOTO_PROPIEDAD(NroPropiedad, Local, Archivo, foto, "")
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any failure stops the rest of this server's listing and shows the message.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GestorFotos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Ancho, Alto As Integer

        Ancho = Screen.PrimaryScreen.Bounds.Width
        Alto = Screen.PrimaryScreen.Bounds.Height
        Me.Width = Ancho
        ' The form spans the full screen width and sits at the bottom, 40 pixels above the screen
        ' edge.
        Me.Location = New Point(0, Alto - Me.Height - 40)

        ' False creates the columns; CARGAR_FOTOS then calls it again with True, so the query runs
        ' twice on load.
        CreateDataTableFOTOS(False)



        CARGAR_FOTOS()

    End Sub


    Private Sub ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.Ribbon.GalleryItemClickEventArgs) Handles GalleryControl1.Gallery.ItemClick

        ' Items with no image are skipped, because Tag is only set when the file loaded.
        If e.Item.Image Is Nothing Then Exit Sub
        ArchivoSeleccionado = e.Item.Image.Tag.ToString

        ArchivoFotoPreSeleccionado = ArchivoSeleccionado
        ' The current row count is passed on as the highest photo number.
        VerNroFotoMaxPre = tblFotos.Rows.Count
        Dim i As Integer = 0

        ' i ends as the 1-based position of the first checked item. For example, with three items
        ' and the second checked, i is 2; with none checked, i equals the item count.
        For Each Item As GalleryItem In GalleryControl1.Gallery.Groups(0).Items
            i += 1
            If Item.Checked Then
                Exit For
            End If
        Next

        FotoSeleccionadaVisor = i

    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick

        ' Actions are chosen by the button's caption text, so renaming a button changes which
        ' branch it takes.
        Select Case e.Button.Caption

            Case "Agregar"

                Dim foto As Integer = 0


                If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                    For Each archivo As String In OpenFileDialog1.FileNames

                        ' For each file the search restarts at 00 and takes the first
                        ' NroPropiedad-NN.jpg name not on disk. For example, if -00 and -02 exist,
                        ' the file gets 01.
                        foto = 0

                        While System.IO.File.Exists(USR_VariablesGlobalesProyecto.PathIMGFOTOS & USR_VariablesGlobalesProyecto.NroPropiedad & "\" & USR_VariablesGlobalesProyecto.NroPropiedad & "-" & USR_SQL.MASCARA_CEROS(foto.ToString, 2) & ".jpg") = True

                            foto += 1

                        End While

                        ' The insert happens only when no FOTOS row for this record already has
                        ' the path built from the folder and the picked file's name.
                        If USR_SQL.CANTIDAD_REGISTROS("Select REFERENCIA,PATH_ARCHIVO from [FOTOS] where REFERENCIA ='" & Replace(NroPropiedad, "'", "''") & "' AND PATH_ARCHIVO='" & Replace(USR_VariablesGlobalesProyecto.PathIMGFOTOS & USR_VariablesGlobalesProyecto.NroPropiedad & "\" & USR_VariablesGlobalesProyecto.NroPropiedad & "-" & System.IO.Path.GetFileName(archivo), "'", "''") & "'") < 1 Then
                            INGRESAR_FOTO_PROPIEDAD(NroPropiedad, archivo, System.IO.Path.GetFileName(archivo), foto, "")
                        End If
                        Threading.Thread.Sleep(200)

                    Next

                End If

                Application.DoEvents()

                ' The old images are disposed before the reload, which builds new items anyway.
                ClearImages()

                CARGAR_FOTOS()

            Case "Eliminar"

                Dim Hay As Boolean = False

                For Each Item As GalleryItem In GalleryControl1.Gallery.Groups(0).Items
                    If Item.Checked = True Then
                        Hay = True
                        Exit For
                    End If
                Next

                ' If nothing is checked, the handler returns without touching the cursor or the
                ' buttons.
                If Hay = False Then Exit Sub

                Try

                    BOTONERA.Properties.Buttons(0).Enabled = False
                    Cursor = (Cursors.WaitCursor)
                    Application.DoEvents()


                    For Each Item As GalleryItem In GalleryControl1.Gallery.Groups(0).Items
                        If Item.Checked = True Then
                            ArchivoSeleccionado = Item.Image.Tag.ToString
                            ' The image is disposed before File.Delete because the loaded image
                            ' can keep the file open.
                            Item.Image.Dispose()
                            Item.Image = Nothing
                            System.IO.File.Delete(ArchivoSeleccionado)

                            Threading.Thread.Sleep(200)

                            ' The database row is matched by record and by the exact path taken
                            ' from the image Tag.
                            ELIMINAR_REGISTRO_GENERAL("DELETE from [FOTOS] where [REFERENCIA]='" & Replace(NroPropiedad, "'", "''") & "' AND PATH_ARCHIVO='" & Replace(ArchivoSeleccionado, "'", "''") & "'")

                        End If

                    Next


                    If GalleryControl1.Gallery.GetAllItems.Count > 0 Then
                        Me.BOTONERA.Properties.Buttons(0).Visible = True
                        Me.BOTONERA.Properties.Buttons(0).Enabled = True
                    Else
                        Me.BOTONERA.Properties.Buttons(0).Visible = False
                    End If

                    CARGAR_FOTOS()
                    BOTONERA.Properties.Buttons(0).Enabled = True
                    Cursor = (Cursors.Default)
                    Application.DoEvents()

                Catch

                    ' On failure the button and cursor are restored and the gallery is reloaded,
                    ' so it shows whatever rows are left.
                    MsgBox(Err.Description)
                    Err.Clear()
                    BOTONERA.Properties.Buttons(0).Enabled = True
                    Cursor = (Cursors.Default)
                    CARGAR_FOTOS()

                End Try

            Case "Enviar Email"

            Case "Obtener de Web Service"

                Cursor = (Cursors.WaitCursor)
                ' The two sources are numbered 1 and 2 so that listarFTP_FOTOS keeps their temp
                ' copies apart.
                listarFTP_FOTOS("ftp://files-one.example/public_html/app/server/php/uploads/", 1)
                listarFTP_FOTOS("ftp://files-two.example/public_html/app/server/php/uploads/", 2)
                Cursor = (Cursors.Default)
                Application.DoEvents()

                ClearImages()

                CARGAR_FOTOS()

        End Select


    End Sub

    ''' <summary>
    ''' Wraps CARGAR_IMAGEN so that a file that fails to load gives Nothing, and the gallery item is
    ''' created without an image.
    ''' </summary>
    Private Function AsignarImagenItem(ByVal PathArchivo As String) As Image
        Try

            Return CARGAR_IMAGEN(PathArchivo)

        Catch

            Return Nothing

        End Try
    End Function


End Class
