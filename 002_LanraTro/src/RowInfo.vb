''' <summary>
''' Pairs a grid view with a row handle so the two can travel together as one object.
''' </summary>
Friend Class RowInfo
    Public View As DevExpress.XtraGrid.Views.Grid.GridView
    Public RowHandle As Integer

    Public Sub New(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rowHandle As Integer)
        Me.RowHandle = rowHandle
        Me.View = view
    End Sub
End Class
