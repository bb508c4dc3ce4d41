' The modal list that Buscar and Recuperar show: a name filter, the breeds, Aceptar and Cancelar.
Namespace Global.Utilidades

    Friend Class frmLista
        Inherits Form

        ''' <summary>
        ''' Called with the filter text on creation and on every change. Its table is bound straight
        ''' to the grid.
        ''' </summary>
        Private _cargar As Func(Of String, DataTable)
        Friend WithEvents txtFiltro As New TextBox With {.Name = "txtFiltro", .Dock = DockStyle.Top}
        ''' <summary>
        ''' Read-only single full-row selection, with no blank new row, makes CurrentRow the one row
        ''' that can be chosen.
        ''' </summary>
        Friend WithEvents grid As New DataGridView With {.Name = "grid", .Dock = DockStyle.Fill, .ReadOnly = True, _
            .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}

        ''' <summary>cargar gives the rows whose Raza contains the filter text.</summary>
        Public Sub New(ByVal titulo As String, ByVal cargar As Func(Of String, DataTable))
            _cargar = cargar
            Dim botones As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 35}
            Dim cmdAceptar As New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .DialogResult = DialogResult.OK}
            Dim cmdCancelar As New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            botones.Controls.AddRange(New Control() {cmdAceptar, cmdCancelar})
            Me.Text = titulo
            ' The grid is added first, so its Fill docking gets the space left by the filter at
            ' the top and the buttons at the bottom.
            Me.Controls.AddRange(New Control() {grid, txtFiltro, botones})
            Me.AcceptButton = cmdAceptar
            Me.CancelButton = cmdCancelar
            Me.StartPosition = FormStartPosition.CenterScreen
            ' An empty filter becomes "%%" in the callers' LIKE, which lists every row whose Raza
            ' is not null.
            grid.DataSource = _cargar("")
        End Sub

        Private Sub txtFiltro_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtFiltro.TextChanged
            grid.DataSource = _cargar(txtFiltro.Text)
        End Sub

        Private Sub grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grid.CellDoubleClick
            ' Setting DialogResult closes the modal list just as Aceptar does, with the
            ' double-clicked row current.
            Me.DialogResult = DialogResult.OK
        End Sub

        ''' <summary>Shows the list and gives the chosen row, or Nothing when cancelled or empty.</summary>
        Public Function Elegir() As DataRow
            ' Even on OK, an empty grid has no CurrentRow, so the caller gets Nothing. The bound
            ' item is a DataRowView because the source is a DataTable.
            If Me.ShowDialog() = DialogResult.OK AndAlso grid.CurrentRow IsNot Nothing Then
                Return CType(grid.CurrentRow.DataBoundItem, DataRowView).Row
            End If
            Return Nothing
        End Function

    End Class

End Namespace
