' The suite's notices: a message with an OK button, shown modally and sized to the screen.
Namespace Global.Avisos

    ''' <summary>
    ''' Base notice form: the subclasses below only supply the text and pass the sizer along.
    ''' </summary>
    Public Class frmAviso
        Inherits Form

        Public Sub New(ByVal mensaje As String, ByVal tamaño As Utilidades.Redimensionar)
            ' The filled label takes whatever space the bottom-docked button leaves, so long
            ' messages wrap in the middle of the form.
            Dim lblMensaje As New Label With {.Name = "lblMensaje", .Text = mensaje, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
            Dim cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            Me.Text = "Aviso"
            Me.Controls.Add(lblMensaje)
            Me.Controls.Add(cmdAceptar)
            ' Enter presses the button, and because the button's DialogResult is OK, a notice
            ' opened with ShowDialog closes with OK.
            Me.AcceptButton = cmdAceptar
            Me.StartPosition = FormStartPosition.CenterScreen
            Dim ancho, alto As Double
            ' The target size is a third of the working-area width and a quarter of its height.
            ' For example, 1920 x 1040 gives 640 x 260, scaled from the current size with fonts
            ' left as they are.
            tamaño.ObtenerDimensiones(ancho, alto)
            tamaño.CambiarTamaño(Me, Me.Width, Me.Height, ancho / 3, alto / 4, False)
        End Sub

    End Class

    Public Class frmModCaducado
        Inherits frmAviso

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, _
                       ByVal tamaño As Utilidades.Redimensionar, ByVal idioma As String)
            MyBase.New("La licencia no es válida o ha caducado. Renueve la licencia para seguir.", tamaño)
        End Sub

    End Class

    Public Class frmAvisoLimite
        Inherits frmAviso

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, _
                       ByVal tamaño As Utilidades.Redimensionar, ByVal idioma As String, ByVal producto As String)
            ' The product name is put into the text, so one form serves every product that has a
            ' record limit.
            MyBase.New("Se ha alcanzado el número máximo de registros de " & producto & " que permite la licencia.", tamaño)
        End Sub

    End Class

End Namespace
