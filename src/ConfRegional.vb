' The regional identification: edits FECHA.pais and saves it back.
Namespace Global.ConfRegional

    Public Class frm_Principal
        Inherits Form

        ''' <summary>
        ''' Holds the one open instance for Instance to return. FormClosed clears it, so the next
        ''' request builds a new form.
        ''' </summary>
        Private Shared _Instance As frm_Principal
        Private _ConexionBD As Utilidades.ConexionBD
        Friend WithEvents txtPais As New TextBox With {.Name = "txtPais", .Dock = DockStyle.Top}
        Friend WithEvents cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Dock = DockStyle.Bottom}

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, _
                       ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
            _ConexionBD = New Utilidades.ConexionBD(conexion)
            Me.Name = "frm_Principal"
            Me.Text = "Configuración regional"
            ' The text box is added before its label. Top docking lays out the later control
            ' first, so the label ends up above the box.
            Me.Controls.Add(txtPais)
            Me.Controls.Add(New Label With {.Text = "País", .Dock = DockStyle.Top})
            Me.Controls.Add(cmdAceptar)
            Me.Height = 120
            ' Only the first row of FECHA is read. With no rows the box stays empty, and a null
            ' pais also gives an empty box.
            Dim dt As DataTable = _ConexionBD.Consulta("SELECT pais FROM FECHA")
            If dt.Rows.Count > 0 Then txtPais.Text = IIf(IsDBNull(dt.Rows(0)("pais")), "", dt.Rows(0)("pais"))
        End Sub

        Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, _
                                                 ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
            Get
                ' A form that already exists is brought forward, and the arguments of this call
                ' are not used for it.
                If _Instance Is Nothing Then
                    _Instance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
                Else
                    _Instance.Activate()
                End If
                Return _Instance
            End Get
        End Property

        Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click
            ' The update has no WHERE clause, so every row of FECHA gets the typed country. The
            ' form then closes, and FormClosed runs.
            _ConexionBD.Ejecutar("UPDATE FECHA SET pais = ?", txtPais.Text)
            Me.Close()
        End Sub

        Private Sub frm_Principal_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
            ' A shown form is disposed when it closes, so forgetting it here stops Instance from
            ' handing out a dead form.
            _Instance = Nothing
        End Sub

    End Class

End Namespace
