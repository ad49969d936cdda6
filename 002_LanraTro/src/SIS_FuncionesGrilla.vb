' Helpers that search rows one by one: one moves a grid's focus to the row whose column matches a
' key, the other counts table rows whose field matches a value.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Module SIS_FuncionesGrilla

    Public Sub POSICIONAR_FILA_GRILLA(ByVal GRILLA As Object, ByVal Campo As String, ByVal Clave As String)
        'Chequeo que exista la palabra ingresada
        For i As Integer = 0 To GRILLA.RowCount - 1
            ' The loop never exits early, so with several matches the last one keeps focus; with
            ' none, focus stays where it was.
            If GRILLA.GetRowCellValue(i, Campo) = Clave Then
                GRILLA.FocusedRowHandle = i
            End If
        Next

    End Sub

    Public Function CANTIDAD_REGISTROS_TABLA(ByVal tbl As DataTable, ByVal NombreCampo As String, ByVal Valor As String) As Integer
        Dim Cuenta As Integer = 0
        Dim Pos As Integer


        '********Recorro la tabla completa***********************
        For Pos = 0 To tbl.Rows.Count - 1

            ' Both sides are compared as text, so a numeric 5 matches "5".
            If tbl.Rows(Pos).Item(NombreCampo).ToString = Valor.ToString Then
                Cuenta += 1
            End If

        Next

        Return Cuenta

    End Function

End Module
