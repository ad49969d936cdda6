' Shows the photos in one property's image folder and lets the user step through them, starting
' from a selected photo. CARGAR_FOTOS runs on load: it fills the shared VerFotosPre array with the
' folder's file paths and sets the position counter VerNroFotoPre. The previous and next buttons
' move that counter between 1 and VerNroFotoMaxPre. CARGAR_FOTO then displays the photo at that
' position and shows its path in txtPathFoto. COPIAR_FOTO writes the displayed image back over the
' file at that path.
Imports System.IO

Public Class PresupuestosFotos

    Private Sub PresupuestosFotos_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Foto.Dispose()
    End Sub

    Private Sub PresupuestosFotos_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()

        End Select
    End Sub

    Private Sub PresupuestosFotos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Call CARGAR_FOTOS()
    End Sub

    Public Sub CARGAR_FOTOS()
        Dim I As Integer
        Dim sPath As String

        For I = 0 To VerNroFotoMaxPre
            VerFotosPre(I) = ""
        Next I

        I = 0

        Try
            ' Subfolders are not searched, so files under adjuntos are not shown as photos. A
            ' missing folder ends the load silently and leaves the label as "...".
            For Each sPath In My.Computer.FileSystem.GetFiles(PARAMETRO_SISTEMA("P_IMG") & NroPropiedad & "\", FileIO.SearchOption.SearchTopLevelOnly, "*.*")

                I = I + 1

                VerFotosPre(I) = sPath

                ' Only file names are compared, so a selected file from another folder with the
                ' same name also matches.
                If Path.GetFileName(sPath) = Path.GetFileName(ArchivoFotoPreSeleccionado) Then
                    Foto.Image = Image.FromFile(VerFotosPre(I))
                End If

            Next sPath

            ' The counter is taken from FotoSeleccionadaVisor, not from the position of the file
            ' matched above.
            VerNroFotoPre = FotoSeleccionadaVisor
            lblInfo.Text = "Foto " & VerNroFotoPre & " de " & VerNroFotoMaxPre

        Catch
            Err.Clear()
            Exit Sub
        End Try
    End Sub

    Private Sub btnAnterior_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAnterior.Click
        If (VerNroFotoPre = 1) Then Exit Sub

        VerNroFotoPre -= 1
        Call CARGAR_FOTO()
    End Sub

    Private Sub btnSiguiente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSiguiente.Click
        ' With VerNroFotoMaxPre = 5 and the counter at 5, 6 > 5, so the counter does not move.
        If (VerNroFotoPre + 1) > VerNroFotoMaxPre Then
            Exit Sub
        End If

        VerNroFotoPre += 1
        Call CARGAR_FOTO()
    End Sub

    Private Sub CARGAR_FOTO()
        txtPathFoto.Text = VerFotosPre(VerNroFotoPre)
        AsignarImagenPictureBox(Me.Foto, VerFotosPre(VerNroFotoPre))

        lblInfo.Text = "Foto " & VerNroFotoPre & " de " & VerNroFotoMaxPre
    End Sub

    Private Sub COPIAR_FOTO()
        ' ************* COPIO ARCHIVO
        If System.IO.File.Exists(PathIMG & "temp.jpg") Then
            IO.File.Delete(PathIMG & "temp.jpg")
        End If

        Threading.Thread.Sleep(100)

        ' The image is saved to temp.jpg and removed from the control before the target file is
        ' deleted and replaced with that copy.
        Me.Foto.Image.Save(PathIMG & "temp.jpg")


        ' ************* QUITO FOTO DE PICTUREBOX
        Me.Foto.Image = Nothing

        ' ************* ELIMINO FOTO A REEMPLAZAR
        IO.File.Delete(txtPathFoto.Text)

        Threading.Thread.Sleep(100)

        System.IO.File.Copy(PathIMG & "temp.jpg", txtPathFoto.Text, True)

        AsignarImagenPictureBox(Me.Foto, txtPathFoto.Text)
    End Sub
    ''' <summary>
    ''' Errors opening or decoding the file are swallowed and leave no picture. The previous one is disposed.
    ''' </summary>
    Public Sub AsignarImagenPictureBox(ByVal P As DevExpress.XtraEditors.PictureEdit, ByVal PathArchivo As String)
        ' The old image is disposed only after the new one is assigned, so the control never holds
        ' a disposed image.
        Dim anterior As Image = P.Image
        Try
            P.Image = CARGAR_IMAGEN(PathArchivo)
            P.Image.Tag = PathArchivo

        Catch
            P.Image = Nothing
        End Try
        If anterior IsNot Nothing Then anterior.Dispose()

    End Sub
End Class
