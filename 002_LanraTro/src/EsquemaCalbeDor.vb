' Declares, as one part of a partial DevExpress XtraForm, the form's editor controls and a few
' private string fields. Most of the declared controls are DevExpress CheckEdit boxes, alongside
' one label, two picture editors, one tab page and a tooltip controller. Every control field is
' Friend and WithEvents, so any code in the assembly can reach it and Handles clauses in the class
' can bind to its events. The string fields hold state shared by whichever members of the class
' read or write them; nothing here assigns them.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports LanraTro.Validaciones
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EsquemaCalbeDor
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new control to it detaches Handles-bound
    ''' handlers from the old instance and attaches them to the new one, while assigning Nothing
    ''' leaves those handlers unwired.
    ''' </summary>
    Friend WithEvents CheckEdit191 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblDescripcionParte As System.Windows.Forms.Label
    Friend WithEvents CheckEdit35 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit200 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit201 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PictureEdit7 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents XtraTabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit8 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents CheckEdit213 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit212 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit211 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit210 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit209 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit208 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit207 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit206 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit205 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit204 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit203 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit202 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit243 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit242 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit241 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit240 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit239 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit238 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit237 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit236 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit235 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit234 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit233 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit232 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit231 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit230 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit229 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit228 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit227 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit226 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit225 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit224 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit223 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit222 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit221 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit220 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit219 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit218 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit217 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit216 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit215 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit214 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Being a WithEvents field like the controls, its events can also be handled by Handles
    ''' clauses in the class, and reassigning it moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents CheckEdit99 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Declared with Dim at class level, these fields are Private to the class and start as
    ''' Nothing, so any member reading them before an assignment must allow for Nothing.
    ''' </summary>
    Dim Nexo As String
    Dim IdArticuloSeleccionado As String
    Dim Accion As String
    Dim Daño As String
    ''' <summary>
    ''' Campos has no size until some member assigns an array to it; indexing it or reading its
    ''' Length while it is still Nothing throws a NullReferenceException.
    ''' </summary>
    Dim Campos() As String

End Class
