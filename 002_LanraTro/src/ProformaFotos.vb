''' <summary>
''' Browses a set of photos held in shared state, where VerFotos is indexed by VerNroFoto and the
''' index stays within 1 to VerNroFotoMax. Loading the form shows the current photo. The previous
''' and next buttons move the index by one inside those bounds, then reload the photo, its path and
''' the "Foto n de m" label. Escape closes the form, and closing disposes the Foto editor.
''' </summary>
Public Class ProformaFotos

#Region "Variables"
    Dim TotalFotos As Integer = 10
#End Region

#Region "Control de Formulario"
    Private Sub ProformaFotos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Foto.Dispose()
    End Sub

    Private Sub ProformaFotos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
#End Region

    Private Sub ProformaFotos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CARGAR_FOTO()
    End Sub

#Region "Funciones"

    ''' <summary>
    ''' The path box is filled as well as the image, because COPIAR_FOTO later uses txtPathFoto.Text
    ''' as the file to overwrite.
    ''' </summary>
    Private Sub CARGAR_FOTO()
        txtPathFoto.Text = VerFotos(VerNroFoto)
        AsignarImagenPictureBox(Me.Foto, VerFotos(VerNroFoto))
        lblInfo.Text = "Foto " & VerNroFoto & " de " & VerNroFotoMax
    End Sub

    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        ' Index 1 is the first photo, so it has no previous one.
        If VerNroFoto = 1 Then
            Exit Sub
        End If

        VerNroFoto = VerNroFoto - 1

        CARGAR_FOTO()

    End Sub

    Private Sub btnSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSiguiente.Click
        ' With photo 5 of 5, 5 + 1 = 6 is greater than 5, so the index stays at 5.
        If VerNroFoto + 1 > VerNroFotoMax Then
            Exit Sub
        End If

        VerNroFoto = VerNroFoto + 1

        CARGAR_FOTO()
    End Sub

    ''' <summary>
    ''' The image is saved to temp.jpg before it is cleared and the original file is deleted. After
    ''' that, the editor's copy is the only source of the picture. The temp file is then copied over
    ''' the original path and reloaded.
    ''' </summary>
    Private Sub COPIAR_FOTO()

        If System.IO.File.Exists(PathIMG & "temp.jpg") Then
            System.IO.File.Delete(PathIMG & "temp.jpg")
        End If

        System.Threading.Thread.Sleep(100)

        Me.Foto.Image.Save(PathIMG & "temp.jpg")

        Me.Foto.Image = Nothing

        System.IO.File.Delete(txtPathFoto.Text)

        System.Threading.Thread.Sleep(100)

        System.IO.File.Copy(PathIMG & "temp.jpg", txtPathFoto.Text, True)

        AsignarImagenPictureBox(Me.Foto, txtPathFoto.Text)

    End Sub

    ''' <summary>
    ''' Loads the file into P and tags the image with its path. Any failure to open or decode is
    ''' swallowed, and P is left without an image. The previous image is disposed.
    ''' </summary>
    Public Sub AsignarImagenPictureBox(ByVal P As DevExpress.XtraEditors.PictureEdit, ByVal PathArchivo As String)
        Dim anterior As Image = P.Image
        Try

            P.Image = CARGAR_IMAGEN(PathArchivo)
            P.Image.Tag = PathArchivo

        Catch
            P.Image = Nothing
        End Try
        If anterior IsNot Nothing Then anterior.Dispose()
    End Sub

#End Region

End Class
