Imports Microsoft.win32
Imports Microsoft.VisualBasic
''' <summary>
''' Stores each product's per-form window sizes under HKEY_LOCAL_MACHINE\SOFTWARE\SistemasObrinia.
''' GUARDAR_SETEOS_FORM opens the product key directly, so CREAR_NODO_BASE must run first for that
''' product. If it has not, OpenSubKey returns Nothing and the next call throws.
''' </summary>
Public Class KRN_Registro


    Sub CREAR_NODO_BASE(ByVal NombreProducto As String)
        Dim VarMaestra As RegistryKey
        VarMaestra = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        ' CreateSubKey opens the key when it already exists, so calling this again leaves any
        ' saved keys and values in place.
        VarMaestra.CreateSubKey("SistemasObrinia").Close()
        VarMaestra.Close()

        VarMaestra = Registry.LocalMachine.OpenSubKey("SOFTWARE\SistemasObrinia", True)
        VarMaestra.CreateSubKey(NombreProducto).Close()
        VarMaestra.Close()
    End Sub
    Sub GUARDAR_SETEOS_FORM(ByVal NombreProducto As String, ByVal NombreFormulario As String, ByVal Width As Integer, ByVal Height As Integer)
        Dim VarMaestra As RegistryKey
        VarMaestra = Registry.LocalMachine.OpenSubKey("SOFTWARE\SistemasObrinia\" & NombreProducto, True)
        VarMaestra.CreateSubKey(NombreFormulario).Close()
        VarMaestra.Close()

        VarMaestra = Registry.LocalMachine.OpenSubKey("SOFTWARE\SistemasObrinia\" & NombreProducto & "\" & NombreFormulario, True)
        VarMaestra.SetValue("Ancho", Width)
        VarMaestra.SetValue("Alto", Height)
        VarMaestra.Close()
    End Sub
    Sub LEER_SETEOS_FORM(ByVal NombreProducto As String, ByVal NombreFormulario As String, ByVal FORMULARIO As DevExpress.XtraEditors.XtraForm)
        Dim VarMaestra As RegistryKey
        VarMaestra = Registry.LocalMachine.OpenSubKey("SOFTWARE\SistemasObrinia\" & NombreProducto & "\" & NombreFormulario)
        If VarMaestra Is Nothing Then Exit Sub

        ' The saved size is applied only when the stored width is over 100. A missing value reads
        ' as 0, so a form that was never saved keeps its designed size. For example, Ancho 80
        ' changes nothing, and Alto is copied with no check of its own.
        If VarMaestra.GetValue("Ancho", 0) > 100 Then
            FORMULARIO.Width = VarMaestra.GetValue("Ancho", 0)
            FORMULARIO.Height = VarMaestra.GetValue("Alto", 0)
        End If
        VarMaestra.Close()
    End Sub
End Class
