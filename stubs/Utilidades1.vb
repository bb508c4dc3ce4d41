' Stand-in for the suite's licence service (Utilidades.Utilidades1). It always refuses: no licence
' type that passes, no valid date, and the item limit reached.
Namespace Global.Utilidades

    Public Class Utilidades1

        Public Sub New(ByVal conexionBD As ConexionBD, ByVal disco As String, ByVal proc As String, _
                       ByVal nombreBBdd As String, ByVal startupPath As String)
        End Sub

        Public Function ObtenerTipoLic() As String
            Return "0"
        End Function

        Public Function ComprobarFechas(ByVal licencia As String) As Boolean
            Return False
        End Function

        Public Function ComprobarLimiteItems(ByVal producto As String) As Boolean
            Return True
        End Function

    End Class

End Namespace
