' The refused licence: the form closes on Shown, and delete and new are blocked.
Public Class LicenciaTests
    Inherits Entorno

    <Fact>
    Public Sub AlMostrarse_AvisaYSeCierra()
        ' Load and Shown are left to the real Show here, since the licence check runs on Shown.
        Dim f As New frm_Principal()
        Dim titulos As List(Of String) = Dialogos(Sub()
                                                      f.Show()
                                                      ' Pumping messages for about a second and a half
                                                      ' lets Shown run and its notice open, and the
                                                      ' watcher closes that notice.
                                                      For i As Integer = 1 To 30
                                                          Application.DoEvents()
                                                          Threading.Thread.Sleep(50)
                                                      Next
                                                  End Sub)
        Assert.Equal({"Aviso"}, titulos)
        ' Either outcome is accepted: the form disposed after closing, or just hidden.
        Assert.True(f.IsDisposed Or Not f.Visible)
    End Sub

    <Fact>
    Public Sub Eliminar_AvisaYNoBorra()
        Dim f As frm_Principal = Abrir()
        Assert.Equal({"Aviso"}, Dialogos(Sub() Pulsar(f, "cmdEliminar_Click")))
        Assert.Equal("", Campo(f, "_Operacion"))
        ' CodB would be -1 after a delete, so a value of 1 shows nothing was removed.
        Assert.Equal(1L, Datos("SELECT CodB FROM RAZAS WHERE id = 1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Nuevo_ConElLimiteAlcanzado_NoCambiaNada()
        Dim f As frm_Principal = Abrir()
        ' The item limit always counts as reached, so a notice appears and the breed shown stays
        ' the same.
        Assert.Equal({"Aviso"}, Dialogos(Sub() Pulsar(f, "cmdNuevo_Click")))
        Assert.Equal("Asturiana de los Valles", f.txtnombre.Text)
        Assert.Equal(1L, Campo(f, "_CodigoCabecera"))
        Assert.Equal("", Campo(f, "_Operacion"))
    End Sub

End Class
