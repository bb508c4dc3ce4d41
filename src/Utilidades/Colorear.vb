' Paints the forms with the colour themes of the COLORES table and tells from RESTRICCIONES
' whether a form lets its records be edited.
Namespace Global.Utilidades

    Public Class Colorear

        Private _ConexionBD As ConexionBD
        Private _temas As DataTable
        Private _indicecol As Integer = 0

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal nombre As String)
            _ConexionBD = New ConexionBD(conexion)
            _temas = _ConexionBD.Consulta("SELECT Fondo, Panel, TextBox, Foco FROM COLORES ORDER BY Indice")
        End Sub

        ''' <summary>Moves to the next theme, back to the first after the last.</summary>
        Public Sub AumentarIndicecol()
            _indicecol = (_indicecol + 1) Mod _temas.Rows.Count
        End Sub

        ''' <summary>Gives the form the theme's background, its panels the panel colour and its text boxes the text box colour.</summary>
        Public Sub ColorearFormulario(ByVal formulario As Form)
            formulario.BackColor = Color_Tema("Fondo")
            ColorearControles(formulario)
        End Sub

        Private Sub ColorearControles(ByVal padre As Control)
            For Each control As Control In padre.Controls
                If TypeOf control Is Panel Then control.BackColor = Color_Tema("Panel")
                If TypeOf control Is TextBox Then control.BackColor = ObtenercolorTextBox()
                ColorearControles(control)
            Next
        End Sub

        Public Function ObtenerColor_Foco() As Color
            Return Color_Tema("Foco")
        End Function

        Public Function ObtenercolorTextBox() As Color
            Return Color_Tema("TextBox")
        End Function

        ''' <summary>True when RESTRICCIONES lets the form edit its records.</summary>
        Public Function ObtenerRestriccionModificar(ByVal formulario As String) As Boolean
            Dim dt As DataTable = _ConexionBD.Consulta("SELECT Modificar FROM RESTRICCIONES WHERE Formulario = ?", formulario)
            Return dt.Rows.Count > 0 AndAlso CBool(dt.Rows(0)("Modificar"))
        End Function

        Private Function Color_Tema(ByVal parte As String) As Color
            Return Color.FromName(_temas.Rows(_indicecol)(parte))
        End Function

    End Class

End Namespace
