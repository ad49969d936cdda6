''' <summary>The grid helpers of SIS_FuncionesGrilla, on the tables the screens fill.</summary>
Public Class GrillaTests

    <Fact>
    Public Sub CantidadRegistrosTablaCuentaSoloLasFilasIguales()
        Dim tbl As New DataTable()
        tbl.Columns.Add("RUBRO", GetType(String))
        tbl.Columns.Add("ID", GetType(Integer))
        For Each r In New String() {"FRENOS", "frenos", "FRENOS", "MOTOR"}
            tbl.Rows.Add(r, tbl.Rows.Count + 1)
        Next

        Assert.Equal(2, LanraTro.SIS_FuncionesGrilla.CANTIDAD_REGISTROS_TABLA(tbl, "RUBRO", "FRENOS"))
        Assert.Equal(1, LanraTro.SIS_FuncionesGrilla.CANTIDAD_REGISTROS_TABLA(tbl, "ID", "3"))
        Assert.Equal(0, LanraTro.SIS_FuncionesGrilla.CANTIDAD_REGISTROS_TABLA(tbl, "RUBRO", "CHAPA"))
    End Sub
End Class
