Imports LanraTro

''' <summary>
''' The start path's login (LoginForm.VALIDAR_USUARIO) against the seeded user of
''' 002_LanraTro/database/04_seed.sql, through SqlClient and the SQL Server stand-in, in the test
''' database that test.sh loads (LanraTroTest).
''' </summary>
Public Class LoginTests

    Public Sub New()
        USR_VariablesGlobalesProyecto.CadenaConexionSQLWindows = SesionDePrueba.CadenaDePrueba
        USR_VariablesGlobalesProyecto.msUsuarioActivo = "?"
        USR_VariablesGlobalesProyecto.msPerfilUsuario = "?"
        USR_VariablesGlobalesProyecto.msSucursalUsuario = "?"
        USR_VariablesGlobalesProyecto.msUsuarioCompleto = "?"
    End Sub

    <Fact>
    Public Sub ElUsuarioYSuClaveAbrenLaSesionConSuPerfilYSucursal()
        Assert.True(LoginForm.VALIDAR_USUARIO("SUPERVISOR", "supervisor"))

        Assert.Equal("SUPERVISOR", USR_VariablesGlobalesProyecto.msUsuarioActivo)
        Assert.Equal("Supervisor", USR_VariablesGlobalesProyecto.msUsuarioCompleto)
        Assert.Equal("SUPERVISOR", USR_VariablesGlobalesProyecto.msPerfilUsuario)
        Assert.Equal("Casa Central", USR_VariablesGlobalesProyecto.msSucursalUsuario)
    End Sub

    <Fact>
    Public Sub OtraClaveUOtroUsuarioNoEntranNiTocanLaSesion()
        Assert.False(LoginForm.VALIDAR_USUARIO("SUPERVISOR", "SUPERVISOR"))
        Assert.False(LoginForm.VALIDAR_USUARIO("SUPERVISOR", ""))
        Assert.False(LoginForm.VALIDAR_USUARIO("NADIE", "supervisor"))

        Assert.Equal("?", USR_VariablesGlobalesProyecto.msUsuarioActivo)
        Assert.Equal("?", USR_VariablesGlobalesProyecto.msPerfilUsuario)
        Assert.Equal("?", USR_VariablesGlobalesProyecto.msSucursalUsuario)
    End Sub
End Class
