Imports UtilidadesNet

''' <summary>
''' Database helpers shared by the screens, over the connection that the open screen hands to Cone1.
''' </summary>
Public Module C_FuncionesGenerales

    Public Cone1 As ConexionNet

    Public Function ConsultaBD_DataTableReader(sql As String) As DataTableReader
        Return Cone1.ConsultaBD_DataTableReader(sql)
    End Function

    Public Function Insert_BD_Local(tabla As String, campos As String, a As String, b As Boolean, c As String) As Integer
        Return Cone1.Insert_BD_Local(tabla, campos, a, b, c)
    End Function

    Public Function Update_BD_Local(tabla As String, campos As String, a As String, b As Boolean, condicion As String,
                                    c As Boolean, d As String, e As String, f As String, g As Integer) As Integer
        Return Cone1.Update_BD_Local(tabla, campos, a, b, condicion, c, d, e, f, g)
    End Function

    Public Function Delete_BD_Local(tabla As String, a As String, b As Boolean, condicion As String) As Integer
        Return Cone1.Delete_BD_Local(tabla, a, b, condicion)
    End Function

    ''' <summary>Runs a statement that returns no rows.</summary>
    Public Function GrabacionBD(sql As String) As Integer
        Return Cone1._conexion.Ejecutar(sql, Nothing)
    End Function

End Module
