' ConectarBaseSql opens ConexionSQL with CadenaConexionSQLWindows and returns True. On any error
' it stores the number in ErrorSQL, reports it through PROCESAR_ERROR, sets ConexionSQL to Nothing
' and returns False.
Imports MySql.Data.MySqlClient

Imports System.Management

Module KRN_GestorSQL

    Public Class SQL

        Public Function ConectarBaseSql(ByVal USUARIO As String, ByVal Password As String) As Boolean

            On Error GoTo L1

            ErrorSQL = 0

            ConectarBaseSql = True

            ConexionSQL.ConnectionString = CadenaConexionSQLWindows

            ConexionSQL.Open()

L0:         Exit Function


            '//// Errores SQL
L1:         ErrorSQL = Err.Number
            Dim u As Integer = Err.Number

            PROCESAR_ERROR("ConectarBaseSql", Err.Number, Err.Description, True, True)

            ConectarBaseSql = False
            ConexionSQL = Nothing



        End Function


    End Class

End Module
