' Saves property photos: INGRESAR_FOTO_PROPIEDAD creates the property folder, then calls
' COMPONER_FOTO. That function turns the source picture upright with TestRotate, scales it with
' ResizeImage and writes a JPEG, and the caller then inserts the path and notes into the FOTOS
' table. INGRESAR_FOTO_PROPIEDAD_DUPLICADO inserts a given path without touching any file. Folder
' and file names come from the shared PathIMGFOTOS and NroPropiedad, read at call time, while the
' stored reference comes from the NroPropiedadLocal argument.
Imports System.Drawing.Imaging

Module USR_Fotos
    Public Function INGRESAR_FOTO_PROPIEDAD(ByVal NroPropiedadLocal As String, ByVal PathArchivoOrigen As String, ByVal Archivo As String, ByVal NroFoto As Integer, ByVal Notas As String) As Boolean
        ' The path uses the shared NroPropiedad, not NroPropiedadLocal, and NroFoto passes through
        ' MASCARA_CEROS with width 2; COMPONER_FOTO builds the same string, so the two must change
        ' together.
        Dim PathArchivoLocal As String = PathIMGFOTOS & NroPropiedad & "\" & NroPropiedad & "-" & MASCARA_CEROS(NroFoto.ToString, 2) & ".jpg"
        Dim OleConn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Try
            ' The folder has to exist before COMPONER_FOTO saves into it.
            If Not System.IO.Directory.Exists(PathIMGFOTOS & NroPropiedad) Then
                System.IO.Directory.CreateDirectory(PathIMGFOTOS & NroPropiedad)

            End If

            ' The file is written before the row is inserted, so a failure reading or saving the
            ' picture skips the insert.
            COMPONER_FOTO(PathArchivoOrigen, NroFoto)

            Dim oCommand As New SqlClient.SqlDataAdapter
            Dim SQLQ As String
            oCommand.InsertCommand = New SqlClient.SqlCommand
            oCommand.InsertCommand.Connection = OleConn
            OleConn.Open()

            SQLQ = "INSERT INTO [FOTOS] (REFERENCIA,PATH_ARCHIVO,NOTAS"
            SQLQ += ") values ("
            SQLQ += "@REFERENCIA,"
            SQLQ += "@PATH_ARCHIVO,"
            SQLQ += "@NOTAS"
            SQLQ += ")"

            oCommand.InsertCommand.CommandText = SQLQ
            oCommand.InsertCommand.Parameters.AddWithValue("@REFERENCIA", If(NroPropiedadLocal, String.Empty))
            oCommand.InsertCommand.Parameters.AddWithValue("@PATH_ARCHIVO", PathArchivoLocal)
            oCommand.InsertCommand.Parameters.AddWithValue("@NOTAS", If(Notas, String.Empty))
            oCommand.InsertCommand.ExecuteNonQuery()
            OleConn.Close()
            oCommand.Dispose()
            OleConn = Nothing
            Return True

        Catch ex As Exception
            ' There is no Return after reporting, so the caller gets False, and Finally still
            ' disposes the connection.
            PROCESAR_ERROR("INGRESAR_FOTO_PROPIEDAD", Err.Number, Err.Description, True, False)
            Err.Clear()
        Finally
            If OleConn IsNot Nothing Then OleConn.Dispose()
        End Try
    End Function

    Public Function INGRESAR_FOTO_PROPIEDAD_DUPLICADO(ByVal NroPropiedadLocal As String, ByVal PathArchivoOrigen As String, ByVal Archivo As String, ByVal NroFoto As Integer, ByVal Notas As String) As Boolean
        ' The given path is stored as is: no folder is created and no file is copied or resized.
        Dim PathArchivoLocal As String = PathArchivoOrigen
        Dim OleConn As New SqlClient.SqlConnection(CadenaConexionSQLWindows)
        Try

            Dim oCommand As New SqlClient.SqlDataAdapter
            Dim SQLQ As String
            oCommand.InsertCommand = New SqlClient.SqlCommand
            oCommand.InsertCommand.Connection = OleConn
            OleConn.Open()

            SQLQ = "INSERT INTO [FOTOS] (REFERENCIA,PATH_ARCHIVO,NOTAS"
            SQLQ += ") values ("
            SQLQ += "@REFERENCIA,"
            SQLQ += "@PATH_ARCHIVO,"
            SQLQ += "@NOTAS"
            SQLQ += ")"

            oCommand.InsertCommand.CommandText = SQLQ
            oCommand.InsertCommand.Parameters.AddWithValue("@REFERENCIA", If(NroPropiedadLocal, String.Empty))
            oCommand.InsertCommand.Parameters.AddWithValue("@PATH_ARCHIVO", If(PathArchivoOrigen, String.Empty))
            oCommand.InsertCommand.Parameters.AddWithValue("@NOTAS", If(Notas, String.Empty))
            oCommand.InsertCommand.ExecuteNonQuery()
            OleConn.Close()
            oCommand.Dispose()
            OleConn = Nothing
            Return True

        Catch ex As Exception
            PROCESAR_ERROR("INGRESAR_FOTO_PROPIEDAD_DUPLICADO", Err.Number, Err.Description, True, False)
            Err.Clear()
        Finally
            If OleConn IsNot Nothing Then OleConn.Dispose()
        End Try
    End Function

    Function TestRotate(ByVal img As Bitmap, ByVal sImageFilePath As String) As Image
        Dim orient As RotateFlipType = RotateFlipType.RotateNoneFlipNone

        Dim propItems() As System.Drawing.Imaging.PropertyItem = img.PropertyItems

        For Each propItem As System.Drawing.Imaging.PropertyItem In propItems
            ' Tag 274 is the EXIF Orientation tag. Values 1, 3, 6 and 8 map to no turn or 180, 90
            ' and 270 degree turns, and any other value, mirrored ones included, leaves the
            ' picture unchanged.
            If propItem.Id = 274 Then
                Select Case BitConverter.ToInt16(propItem.Value, 0)
                    Case 1
                        orient = RotateFlipType.RotateNoneFlipNone
                    Case 3
                        orient = RotateFlipType.Rotate180FlipNone
                    Case 6
                        orient = RotateFlipType.Rotate90FlipNone
                    Case 8
                        orient = RotateFlipType.Rotate270FlipNone
                End Select
            End If
        Next

        If orient <> RotateFlipType.RotateNoneFlipNone Then
            ' RotateFlip changes img itself, so the returned Image is the object passed in.
            img.RotateFlip(orient)
        End If

        Return img
    End Function

    Function COMPONER_FOTO(ByVal Archivo As String, ByVal NroFoto As Integer)
        Dim PathArchivoLocal As String = PathIMGFOTOS & NroPropiedad & "\" & NroPropiedad & "-" & MASCARA_CEROS(NroFoto.ToString, 2) & ".jpg"
        Dim img As Image = Image.FromFile(Archivo)
        Try

        img = TestRotate(img, Archivo)

        Dim imgresult As Image

        ' Landscape pictures get height 1080, and square or portrait ones width 1920. For example,
        ' 4000x3000 gives factor 1.333 and target 1440x1080, and 3000x4000 gives 1920x2560.
        ' Smaller originals are enlarged too.
        If img.Height < img.Width Then
            Dim FACTOR_TAMANO As Double = img.Width / img.Height
            imgresult = ResizeImage(img, New Size(FACTOR_TAMANO * 1080, 1080), True)
        Else
            Dim FACTOR_TAMANO As Double = img.Height / img.Width
            imgresult = ResizeImage(img, New Size(1920, FACTOR_TAMANO * 1920), True)
        End If

        imgresult.Save(PathArchivoLocal, ImageFormat.Jpeg)
        imgresult.Dispose()
        Finally
            ' Image.FromFile keeps the source file locked until this Dispose, which runs even when
            ' resizing or saving throws.
            img.Dispose()
        End Try
    End Function

    Function ResizeImage(ByVal image As Image, ByVal size As Size, Optional ByVal preserveAspectRatio As Boolean = True) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
            Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
            ' The smaller scale is used so the result fits inside size on both sides. For example,
            ' 4000x3000 into 1440x1080 gives 0.36 both ways, so 1440x1080.
            If percentHeight < percentWidth Then
                newWidth = CInt(originalWidth * percentHeight)
                newHeight = CInt(originalHeight * percentHeight)
            Else
                newWidth = CInt(originalWidth * percentWidth)
                newHeight = CInt(originalHeight * percentWidth)
            End If
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        ' The caller owns and disposes the returned Bitmap; the source image is not changed.
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Drawing.Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Reads the file into a Bitmap that does not keep the file open. Errors opening or decoding
    ''' the file are not caught here: each caller decides what a missing picture means.
    ''' </summary>
    Function CARGAR_IMAGEN(ByVal PathArchivo As String) As Image
        Using fs As New System.IO.FileStream(PathArchivo, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Using Original As Image = System.Drawing.Image.FromStream(fs)
                ' The copy is needed because an Image from FromStream depends on its stream, which
                ' the Using blocks close on return.
                Return New Bitmap(Original)
            End Using
        End Using
    End Function

End Module
