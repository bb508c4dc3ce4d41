' Translates the texts of a form into the language kept in the IDIOMA table, from TRADUCCIONES.
Namespace Global.Utilidades

    Public Class Idiomas

        Public Sub TraducirFormulario(ByVal conexion As OleDbConnection, ByVal formulario As Form)
            Dim dt As DataTable = New ConexionBD(conexion).Consulta( _
                "SELECT t.Control, t.Texto FROM TRADUCCIONES t INNER JOIN IDIOMA i ON t.Idioma = i.Idioma WHERE t.Formulario = ?", formulario.Name)
            For Each fila As DataRow In dt.Rows
                For Each control As Control In formulario.Controls.Find(fila("Control"), True)
                    control.Text = fila("Texto")
                Next
            Next
        End Sub

    End Class

End Namespace
