' Brings a soft-deleted breed (CodB = -1) back with a free CodB.
Namespace Global.Recuperar

    Public Class Razas

        ''' <summary>Returns "CodB*Empresa" of the recovered breed, or "-1" when nothing is chosen.</summary>
        Public Function Recuperar(ByVal conexion As OleDbConnection) As String
            Dim datos As New Utilidades.ConexionBD(conexion)
            Dim lista As New Utilidades.frmLista("Recuperar razas", _
                Function(filtro) datos.Consulta("SELECT id, Raza, Empresa FROM RAZAS WHERE CodB = ? AND Raza LIKE ? ORDER BY Raza", -1, "%" & filtro & "%"))
            Dim fila As DataRow = lista.Elegir()
            If fila Is Nothing Then Return "-1"
            Dim maximo As Object = datos.Consulta("SELECT MAX(CodB) AS codigoNum FROM RAZAS").Rows(0)("codigoNum")
            Dim codB As Long = IIf(IsDBNull(maximo), 0, maximo) + 1
            datos.Ejecutar("UPDATE RAZAS SET CodB = ? WHERE id = ?", codB, fila("id"))
            Return codB & "*" & IIf(IsDBNull(fila("Empresa")), "", fila("Empresa"))
        End Function

    End Class

End Namespace
