''' <summary>
''' Stock-intake form: an article code is looked up when its box loses focus, which fills the shared
''' mArticulo and the detail label, and emitting then prints labels and optionally adds the quantity
''' to the article's stock. EMITIR_ETIQUETA is the single entry point from the button, F10 and
''' automatic mode, and it routes to the Zebra printer or to label.exe. The detail label doubles as
''' state: emission reads mArticulo, so a successful lookup must come first. Each completed emission
''' calls REINICIAR to prepare the next article.
''' </summary>
Public Class CargaDeMercaderia
    ''' <summary>
    ''' Opened on config.ini in the program folder; only the label.exe path writes to it.
    ''' </summary>
    Private ArchivoINI As New KRN_INI.ArchivosIni(PathPRG & "config.ini")
    Private FG As New KRN_FuncionesGenerales.FuncionesGenerales
    
    
    Private Sub CargaDeMercaderia_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ArchivoINI = Nothing
        FG = Nothing
    End Sub
    Private Sub CargaDeMercaderia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' REINICIAR runs before the mode is set, and setting SelectedIndex raises
        ' RadioGroupMODO_SelectedIndexChanged, which shows button 1 for Manual.
        REINICIAR()
        RadioGroupMODO.SelectedIndex = 0
        ' "?" means no code was handed over. Otherwise the code is pre-filled, but it is only
        ' looked up once txtCodArticulo loses focus.
        If TextoNexo <> "?" Then
            txtCodArticulo.Text = TextoNexo
        End If
        txtCodArticulo.Select()
    End Sub
    Private Sub REINICIAR()
        txtCodArticulo.Text=""
        txtCantidad.Text = "1"
        lblDetalleArticulo.Text = ""
        txtCodArticulo.Select()
    End Sub

    Private Sub BOTONERA_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles BOTONERA.ButtonClick
        ' Dispatch is by caption text, so a renamed button caption stops matching its case.
        Select Case e.Button.Caption
            Case "F8 Reiniciar"
                REINICIAR()
            Case "F10 Emitir Etiqueta"
                EMITIR_ETIQUETA()
            Case "F12 Salir"
                Me.Close()
        End Select
    End Sub

    Private Sub CargaDeMercaderia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F8
                REINICIAR()
            Case Keys.F10
                ' F10 from the keyboard runs only while button 1 is visible, which RadioGroupMODO
                ' index 0 (Manual) sets.
                If BOTONERA.Properties.Buttons(1).Visible = True Then
                    EMITIR_ETIQUETA()
                End If
            
            Case Keys.F12
                Me.Close()
        End Select
    End Sub

    Private Sub RadioGroupMODO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroupMODO.SelectedIndexChanged
        Select Case RadioGroupMODO.SelectedIndex
            Case 0
                BOTONERA.Properties.Buttons(1).Visible = True
            Case 1
                BOTONERA.Properties.Buttons(1).Visible = False
        End Select
    End Sub

    Private Sub EMITIR()
        Dim lBuffer, lTextoFecha As String
        ' "..." is left by txtCodArticulo_LostFocus when the code was not found, and "" by REINICIAR
        ' before a code is read, so nothing is printed or stocked.
        If lblDetalleArticulo.Text="..." Or lblDetalleArticulo.Text="" Then 
            Exit Sub
        End If

        If PARAMETRO_SISTEMA("ETQ_BARR")="S" Then 
            ' The user's alias is lower-cased then title-cased, so "ADMIN" becomes "Admin". The
            ' date and time come from the server, not the local clock.
            lTextoFecha=Format(FG.DEVOLVER_FECHA_SERVER(True),"dd/MM/yyyy HH:mm:ss") & " > " & System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(DEVOLUCION_PRIMARIA("USUARIOS","ALIAS","USUARIO",msUsuarioActivo,True).ToLower)
            lBuffer=mArticulo.LabelDescripcion
            Dim Contador As Integer
            ' CDbl then CInt rounds half to even, so a quantity of 2.5 prints 2 labels and 3.5
            ' prints 4. Zero or a negative quantity prints none.
            For Contador = 1 To CInt(CDbl(txtCantidad.Text))
                ZEBRA_IMPRIMIR_ETIQUETA(msTituloEmpresa,lBuffer,txtReferencia.Text.Trim,lTextoFecha,txtCodArticulo.Text.Trim)
            Next
        End If
        If CheckEditTocaStock.Checked = True Then
            ' The quantity is added to EXISTENCIA_REAL in the update itself, e.g. 12 + 5 = 17, so a change
            ' another user saved after the read is kept; then the kardex records the entry at the raised stock.
            Dim lExis As Double = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO="& mArticulo.IdArticulo,"EXISTENCIA_REAL"))
            ' A failed update leaves before the kardex entry and REINICIAR, so the article stays
            ' on screen even though its labels were already printed.
            If EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=EXISTENCIA_REAL+(" & FORMATO_IMPORTE(CStr(CDbl(txtCantidad.Text))) & ") WHERE ID_ARTICULO=" & mArticulo.IdArticulo) = False then Exit Sub
            MOVIMIENTO_KARDEX(mArticulo.IdArticulo,CDbl(txtCantidad.Text), "", False, "Carga de Mercadería", False, 0, 1, "N/A", 0, "0", False)
            ' The articles form is shown the stock read before the update plus the quantity, which
            ' can differ from the stored value if another user changed it in between.
            AbmArticulos.txtExistenciaReal.Text = CStr(lExis+CDbl(txtCantidad.Text))
        End If
        REINICIAR()
    End Sub

    Private Sub EMITIR_CYLEBEX()
        If lblDetalleArticulo.Text="..." Or lblDetalleArticulo.Text="" Then 
            Exit Sub
        End If

        If PARAMETRO_SISTEMA("ETQ_BARR")="S" Then 
            ' Each emission overwrites the LABEL section of config.ini with this label's fields
            ' before label.exe is launched.
            ArchivoINI.WriteString("LABEL","RAZON_SOCIAL",msTituloEmpresa)
            ArchivoINI.WriteString("LABEL","CODIGO", txtCodArticulo.Text.Trim)
            ArchivoINI.WriteString("LABEL","DESCRIPCION",mArticulo.LabelDescripcion)
            ArchivoINI.WriteString("LABEL","TELEFONO",PARAMETRO_SISTEMA("ETQT"))
            ArchivoINI.WriteString("LABEL","COPIAS","1")
            ArchivoINI.WriteString("LABEL","USUARIO",System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(DEVOLUCION_PRIMARIA("USUARIOS","ALIAS","USUARIO",msUsuarioActivo,True).ToLower))
            ArchivoINI.WriteString("LABEL","FECHA_HORA",Format(FG.DEVOLVER_FECHA_SERVER(True),"dd/MM/yyyy HH:mm:ss") )
            ' Process.Start returns without waiting, so the stock update below runs while
            ' label.exe may still be printing.
            System.Diagnostics.Process.Start(PathPRG & "label.exe")
        End If
        If CheckEditTocaStock.Checked = True Then
            Dim lExis As Double = CDbl(DEVOLUCION_PRIMARIA_SQL("Select ID_ARTICULO,EXISTENCIA_REAL from [ARTICULOS] where ID_ARTICULO="& mArticulo.IdArticulo,"EXISTENCIA_REAL"))
            If EJECUTAR_SQL("update [ARTICULOS] set EXISTENCIA_REAL=EXISTENCIA_REAL+(" & FORMATO_IMPORTE(CStr(CDbl(txtCantidad.Text))) & ") WHERE ID_ARTICULO=" & mArticulo.IdArticulo) = False then Exit Sub
            MOVIMIENTO_KARDEX(mArticulo.IdArticulo,CDbl(txtCantidad.Text), "", False, "Carga de Mercadería", False, 0, 1, "N/A", 0, "0", False)
            AbmArticulos.txtExistenciaReal.Text = CStr(lExis+CDbl(txtCantidad.Text))
        End If
        REINICIAR()
    End Sub
    
    

    Private Sub txtCodArticulo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticulo.LostFocus
        ' A code that is not found comes back as "...", which is also what the emit methods check
        ' for in the detail label.
        Dim lIdArticulo As String = DEVOLUCION_PRIMARIA("ARTICULOS","CODIGO","ID_ARTICULO",txtCodArticulo.Text,True)
        ' "???" is a sentinel: if DEVOLUCION_DETALLE_ARTICULO does not fill mArticulo, the
        ' description stays "???" and focus returns to the code box with its text selected for
        ' retyping.
        mArticulo.Descripcion = "???"
        If lIdArticulo <> "..." Then
            ' CInt then CStr normalises the id, e.g. "0042" becomes "42".
            DEVOLUCION_DETALLE_ARTICULO(CStr(CInt(lIdArticulo)))
        Else
            lblDetalleArticulo.Text = "..."
        End If
                
        If mArticulo.Descripcion = "???" Then
            txtCodArticulo.Select()
            txtCodArticulo.SelectAll()
            Exit Sub
        End If
        
        lblDetalleArticulo.Text = mArticulo.Descripcion & vbCrLf & "Rubro: " & mArticulo.Rubro & vbCrLf & "Existencia: " & mArticulo.Existencia
        ' The quantity resets to 1 for every newly found article, so a quantity typed for the
        ' previous one is not carried over.
        txtCantidad.Text = "1"
        txtCantidad.Select()
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus
        ' In Automático mode, leaving the quantity box emits at once.
        If RadioGroupMODO.SelectedIndex = 1 Then
            ' EMITIR ends in REINICIAR, which moves focus back to the code box for the next scan.
            EMITIR_ETIQUETA()
            
        End If
    End Sub

    ''' <summary>
    ''' The button, the F10 key and the automatic mode emit alike: a company name containing
    ''' CYLEBEX selects the label.exe path, any other the Zebra.
    ''' </summary>
    Private Sub EMITIR_ETIQUETA()
        ' ToUpper makes the match case-insensitive, so "Cylebex" also selects the label.exe path.
        If msEmpresa.ToUpper.Contains("CYLEBEX") Then
            EMITIR_CYLEBEX()
        Else
            EMITIR()
        End If
    End Sub

   
End Class
