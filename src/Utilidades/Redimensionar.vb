' Sizes the forms to the screen, rescales them when they are resized or zoomed, and opens the help pages.
Namespace Global.Utilidades

    Public Class Redimensionar

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
        End Sub

        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.WorkingArea.Width
            alto = Screen.PrimaryScreen.WorkingArea.Height
        End Sub

        ''' <summary>
        ''' Scales the form and every control in it from ancho x alto to nuevoAncho x nuevoAlto; with
        ''' fuentes True the fonts follow the smaller of the two factors.
        ''' </summary>
        Public Sub CambiarTamaño(ByVal formulario As Form, ByVal ancho As Double, ByVal alto As Double, _
                                 ByVal nuevoAncho As Double, ByVal nuevoAlto As Double, ByVal fuentes As Boolean)
            Dim factorAncho As Single = nuevoAncho / ancho
            Dim factorAlto As Single = nuevoAlto / alto
            formulario.Scale(New SizeF(factorAncho, factorAlto))
            If fuentes Then
                formulario.Font = New Font(formulario.Font.FontFamily, formulario.Font.Size * Math.Min(factorAncho, factorAlto))
            End If
        End Sub

        ''' <summary>Shrinks the form and its controls by a tenth.</summary>
        Public Sub ReducirResolucion(ByVal formulario As Form)
            CambiarTamaño(formulario, formulario.Width, formulario.Height, formulario.Width * 0.9, formulario.Height * 0.9, True)
        End Sub

        ''' <summary>Opens the help page at ruta, or says that it is missing.</summary>
        Public Sub AbrirAyuda(ByVal nombreAyuda As String, ByVal ruta As String)
            If IO.File.Exists(ruta) AndAlso Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Process.Start(ruta)
            ElseIf IO.File.Exists(ruta) Then
                Process.Start("xdg-open", """" & ruta.Replace("\", IO.Path.DirectorySeparatorChar) & """")
            Else
                MsgBox("No se encuentra la ayuda " & ruta, MsgBoxStyle.Information, "Ayuda")
            End If
        End Sub

    End Class

End Namespace
