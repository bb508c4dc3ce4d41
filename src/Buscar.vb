' Search among the breeds that are not deleted.
Namespace Global.Buscar

    Public Class Razas

        ''' <summary>Returns "CodB*Empresa" of the chosen breed, or "-1" when nothing is chosen.</summary>
        Public Function Buscar(ByVal conexion As OleDbConnection) As String
            Dim datos As New Utilidades.ConexionBD(conexion)
            Dim lista As New Utilidades.frmLista("Buscar razas", _
                Function(filtro) datos.Consulta("SELECT CodB, Raza, Empresa FROM RAZAS WHERE CodB <> -1 AND Raza LIKE ? ORDER BY Raza", "%" & filtro & "%"))
            Dim fila As DataRow = lista.Elegir()
            If fila Is Nothing Then Return "-1"
            Return fila("CodB") & "*" & IIf(IsDBNull(fila("Empresa")), "", fila("Empresa"))
        End Function

    End Class

End Namespace
