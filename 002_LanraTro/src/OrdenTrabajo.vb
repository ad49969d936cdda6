#Region "Imports"


Imports System.Data
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.ViewInfo
Imports System.Threading.Thread
Imports DevExpress.XtraEditors

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OrdenTrabajo
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to one of
    ''' these fields moves those handlers off the old control and onto the new one.
    ''' </summary>
    Friend WithEvents GroupControlDATOS As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' txtNroPaños is a SpinEdit despite its txt prefix, so its Value property returns a Decimal,
    ''' not text. Code that stores it as a whole number has to convert it first.
    ''' </summary>
    Friend WithEvents txtNroPaños As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' txtAnulada is a LabelControl, not an editor, so the user cannot type into it. Whatever it
    ''' shows is written to its Text by code.
    ''' </summary>
    Friend WithEvents txtAnulada As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' txtTieneOR is a CheckEdit: Checked gives a Boolean, while EditValue returns whatever the
    ''' editor's configured checked and unchecked values are.
    ''' </summary>
    Friend WithEvents txtTieneOR As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Each GridLookUpEdit here is declared next to a GridView. A GridLookUpEdit shows its
    ''' drop-down rows through a GridView, so the drop-down's columns and filtering are set on that
    ''' view and not on the lookup itself.
    ''' </summary>
    Friend WithEvents GridLookUpEditUSUARIOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditCAUSAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditSEGUROS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlVEHICULO As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleVehiculos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLookUpEditVEHICULOS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A DateEdit's EditValue can be Nothing once the date is cleared, so reads of this field, and
    ''' of the other DateEdits below, need a null check before treating it as a DateTime.
    ''' </summary>
    Friend WithEvents txtFechaVencimiento As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFechaComprobante As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' txtCONTROL is a label, so its content comes only from code and never from user input.
    ''' </summary>
    Friend WithEvents txtCONTROL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControlENTIDAD As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDetalleEntidad As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNroTalonario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNroComprobante As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridLookUpEditEntidades As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCausa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEntidad As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' GridControlITEMS draws its rows through GridViewITEMS. The columns declared below belong to
    ''' a view rather than to the grid control.
    ''' </summary>
    Friend WithEvents GridControlITEMS As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewITEMS As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' The numbered GridColumn fields follow no pattern. The data each one shows is fixed by its
    ''' FieldName, not by its field name here, so check FieldName before changing a column.
    ''' </summary>
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is a template. Each cell of a column that uses
    ''' RepositoryItemGridLookUpEditARTICULOS gets an in-place editor built from it, so a property
    ''' changed here affects every such cell. The next field is its drop-down view.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditARTICULOS As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemCalcEdit2 gives cells a calculator editor whose value is numeric, so cells
    ''' using it hold numbers, not strings.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemCheckEditFUERA puts a check box in each cell of its column. As with the
    ''' CheckEdit above, the stored cell value is whatever its checked and unchecked values are
    ''' configured to be.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEditFUERA As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents PanelControlPIE As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GridLookUpEditCHAPISTAS As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView9 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLookUpEditPINTORES As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCerrada As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A RepositoryItemComboBox lists fixed items in its Items collection. Unless its TextEditStyle
    ''' blocks typing, a cell using it can still receive text that is not in that list.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBoxASIGNADOA As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents btnIrPresupuesto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRepuestosCargoSeguro As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridLookUpEditEO As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemGridLookUpEditACCIONES works like the articles lookup. Its drop-down rows are
    ''' shown through GridView7, declared right after it.
    ''' </summary>
    Friend WithEvents RepositoryItemGridLookUpEditACCIONES As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' A SpinEdit whose MinValue and MaxValue are both zero has no limits, so the range this value
    ''' may take is set by those two properties.
    ''' </summary>
    Friend WithEvents txtDiasTaltedex As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RepositoryItemCheckEditRECIBIDO is a second check box template, kept separate from FUERA so
    ''' its settings can differ per column.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEditRECIBIDO As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDiasDM As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnFotos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTablaServicios As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPeritaje As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFechaEntrega As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSucesos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRecepRepuestos As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' BOTONERA is a ButtonEdit. Its buttons sit in Properties.Buttons, and one ButtonClick event
    ''' reports which button was pressed through its event args, so handlers tell buttons apart by
    ''' index, Kind or Tag.
    ''' </summary>
    Friend WithEvents BOTONERA As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnEnviarWP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCostos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHistorial As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' txtKMS, like the other SpinEdits, returns a Decimal from Value, so it must be converted
    ''' before being used as an integer.
    ''' </summary>
    Friend WithEvents txtKMS As DevExpress.XtraEditors.SpinEdit

    ''' <summary>
    ''' Like every reference field below, this stays Nothing until assigned, so code that reads it
    ''' before the form loads its data must allow for Nothing.
    ''' </summary>
    Private clone As DataView
    ''' <summary>
    ''' IdNexoItemLocal starts at 0, the Integer default, so a 0 here cannot be told apart from a
    ''' value that was never assigned.
    ''' </summary>
    Private IdNexoItemLocal As Integer


    ''' <summary>
    ''' mbAddNewFlag starts False, the Boolean default, until code sets it.
    ''' </summary>
    Private mbAddNewFlag As Boolean

    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the declaration above. As a
    ''' String, NroEntidad starts as Nothing until assigned.
    ''' </summary>
    Dim NroEntidad As String

    ''' <summary>
    ''' CaptionBotonera is a plain String field that is not tied to BOTONERA's controls, so changing
    ''' it does not by itself update any caption on screen.
    ''' </summary>
    Dim CaptionBotonera As String

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose(False) comes from the finalizer, where other managed objects may already be
        ' finalized, so components is touched only when disposing is True. It is also Nothing when
        ' the designer added no component that needs it, which is why it is checked.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component registered in it. Child controls
            ' are released by the base call below instead.
            components.Dispose()
        End If
        ' This call sits outside the If so it runs in both cases. It lets the base form release
        ' its window handle and child controls, and it must stay the last step.
        MyBase.Dispose(disposing)
    End Sub

End Class
