' The jobs of the breed register form, run through frm_Principal as Sub Main builds it.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each test, so Entorno's constructor recreates both databases
''' first. Parallel runs are off because all tests share those files and the current directory.
''' </summary>
Public Class FormularioTests
    Inherits Entorno

    <Fact>
    Public Sub Inicio_LlenaLaRejillaYMuestraLaPrimeraRaza()
        Dim f As frm_Principal = Abrir()
        ' The sample data holds three live breeds, and the form opens on the one with code 1.
        Assert.Equal(3, f.grid_razas.RowCount)
        Assert.Equal("Asturiana de los Valles", f.txtnombre.Text)
        Assert.Equal("1", f.txtcodigo.Text)
        Dim cn As OleDbConnection = Campo(f, "conexion")
        Dim otra As frm_Principal = frm_Principal.Instance(cn, "D1", "P1", Campo(f, "_Redimensionar"), "es")
        ' Reading Handle creates the window, so Close really closes it. The next Instance call
        ' must still return a form that is not disposed.
        Dim h As IntPtr = otra.Handle
        otra.Close()
        Assert.False(frm_Principal.Instance(cn, "D1", "P1", Campo(f, "_Redimensionar"), "es").IsDisposed)
    End Sub

    <Fact>
    Public Sub Navegacion_RecorreLasRazas()
        Dim f As frm_Principal = Abrir()
        Pulsar(f, "cmdUltimo_Click")
        Assert.Equal("Rubia Gallega", f.txtnombre.Text)
        Pulsar(f, "cmdAnterior_Click")
        Assert.Equal("Frisona", f.txtnombre.Text)
        Pulsar(f, "cmdPrimero_Click")
        ' Moving back from the first breed stays on the first breed.
        Pulsar(f, "cmdAnterior_Click")
        Assert.Equal("Asturiana de los Valles", f.txtnombre.Text)
        Pulsar(f, "cmdSiguiente_Click")
        Assert.Equal("Frisona", f.txtnombre.Text)
        Pulsar(f, "grid_razas_CellClick", New DataGridViewCellEventArgs(0, 2))
        Assert.Equal("Rubia Gallega", f.txtnombre.Text)
        ' Row index -1 is the header. Clicking it is expected to show the first breed.
        Pulsar(f, "grid_razas_CellClick", New DataGridViewCellEventArgs(0, -1))
        Assert.Equal("Asturiana de los Valles", f.txtnombre.Text)
    End Sub

    <Fact>
    Public Sub Editar_GuardaLaRazaMostrada()
        Dim f As frm_Principal = Abrir()
        ' The comma and apostrophe check that the save survives quoting and the comma split.
        ' Typing alone moves the form into MODIFICAR.
        f.txtnombre.Text = "Asturiana, de O'Neil"
        Assert.Equal("MODIFICAR", Campo(f, "_Operacion"))
        Assert.Empty(Dialogos(Sub() Pulsar(f, "cmdAceptar_Click")))
        Assert.Equal("Asturiana, de O'Neil", Datos("SELECT Raza FROM RAZAS WHERE CodB = 1").Rows(0)(0))
        Assert.Equal("", Campo(f, "_Operacion"))
        Assert.Equal("Asturiana, de O'Neil", f.txtnombre.Text)
    End Sub

    <Fact>
    Public Sub Guardar_SinCodigoOSinNombre_AvisaYNoGuarda()
        Dim f As frm_Principal = Abrir()
        ' A code that is only a space counts as missing.
        f.txtcodigo.Text = " "
        Assert.Equal({"Información"}, Dialogos(Sub() Pulsar(f, "cmdAceptar_Click")))
        f.txtcodigo.Text = "1"
        f.txtnombre.Text = ""
        Assert.Equal({"Información"}, Dialogos(Sub() Pulsar(f, "cmdAceptar_Click")))
        Assert.Equal("Asturiana de los Valles", Datos("SELECT Raza FROM RAZAS WHERE CodB = 1").Rows(0)(0))
        Assert.Equal("MODIFICAR", Campo(f, "_Operacion"))
    End Sub

    <Fact>
    Public Sub Guardar_ConCodigoDeOtraRaza_AvisaYNoGuarda()
        Dim f As frm_Principal = Abrir()
        ' Code 2 belongs to another breed, so the save is refused and breed 1 keeps code 1.
        f.txtcodigo.Text = "2"
        Assert.Equal({"Información"}, Dialogos(Sub() Pulsar(f, "cmdAceptar_Click")))
        Assert.Equal(1L, Datos("SELECT Codigo FROM RAZAS WHERE CodB = 1").Rows(0)(0))
        Assert.Equal("MODIFICAR", Campo(f, "_Operacion"))
    End Sub

    <Fact>
    Public Sub Cancelar_DevuelveLaRazaMostrada()
        Dim f As frm_Principal = Abrir()
        f.txtnombre.Text = "Otra"
        Pulsar(f, "cmdCancelar_Click")
        Assert.Equal("Asturiana de los Valles", f.txtnombre.Text)
        Assert.Equal("", Campo(f, "_Operacion"))
    End Sub

    <Fact>
    Public Sub Buscar_SeleccionaLaRazaElegida_OCancelaConMenosUno()
        Dim f As frm_Principal = Abrir()
        Dim titulos As List(Of String) = Dialogos(Sub() Pulsar(f, "cmdBuscar_Click"),
            Sub(d)
                ' Setting the filter re-queries through TextChanged. The OK result then closes the
                ' list with the first match current.
                d.Controls.Find("txtFiltro", True)(0).Text = "fris"
                d.DialogResult = DialogResult.OK
            End Sub)
        Assert.Equal({"Buscar razas"}, titulos)
        Assert.Equal("Frisona", f.txtnombre.Text)
        Dim valor As String = ""
        Dialogos(Sub() valor = New Buscar.Razas().Buscar(CType(Campo(f, "conexion"), OleDbConnection)),
                 Sub(d) d.DialogResult = DialogResult.Cancel)
        Assert.Equal("-1", valor)
    End Sub

    <Fact>
    Public Sub Buscar_NoOfreceLasRazasBorradas()
        Dim f As frm_Principal = Abrir()
        Dim filas As Integer = -1
        Dialogos(Sub() Call New Buscar.Razas().Buscar(CType(Campo(f, "conexion"), OleDbConnection)),
                 Sub(d)
                     ' Three rows means the soft-deleted breeds are left out, with no blank new
                     ' row added.
                     filas = CType(d.Controls.Find("grid", True)(0), DataGridView).RowCount
                     d.DialogResult = DialogResult.Cancel
                 End Sub)
        Assert.Equal(3, filas)
    End Sub

    <Fact>
    Public Sub Recuperar_DevuelveLaRazaBorradaConUnCodBNuevo()
        Dim f As frm_Principal = Abrir()
        ' OK takes the deleted breed the list shows first. MAX(CodB) over the sample data is 3, so
        ' it comes back as 4.
        Dialogos(Sub() Pulsar(f, "cmdRecuperar_Click"), Sub(d) d.DialogResult = DialogResult.OK)
        Assert.Equal(4L, Datos("SELECT CodB FROM RAZAS WHERE Raza = 'Pirenaica'").Rows(0)(0))
        Assert.Equal("Pirenaica", f.txtnombre.Text)
        Assert.Equal(4L, Campo(f, "_CodigoCabecera"))
    End Sub

    <Fact>
    Public Sub Regional_GuardaElPaisYDaSiempreElMismoFormulario()
        Dim f As frm_Principal = Abrir()
        Dim cn As OleDbConnection = Campo(f, "conexion")
        Dim regional = ConfRegional.frm_Principal.Instance(cn, "D1", "P1", Nothing, Nothing)
        Assert.Same(regional, ConfRegional.frm_Principal.Instance(cn, "D1", "P1", Nothing, Nothing))
        Assert.Equal("es", regional.txtPais.Text)
        ' The form must be shown for Close in the click to raise FormClosed. That clears the
        ' instance, which is why a different form comes back afterwards.
        regional.Show()
        regional.txtPais.Text = "pt"
        regional.cmdAceptar.PerformClick()
        Assert.Equal("pt", Datos("SELECT pais FROM FECHA").Rows(0)(0))
        Assert.NotSame(regional, ConfRegional.frm_Principal.Instance(cn, "D1", "P1", Nothing, Nothing))
    End Sub

    <Fact>
    Public Sub Ayuda_SinPagina_LoDice()
        Dim f As frm_Principal = Abrir()
        ' The changed title leads the help lookup to a page that does not exist, so the "Ayuda"
        ' message box is expected.
        f.lblTitulo.Text = "Registro Otra"
        Assert.Equal({"Ayuda"}, Dialogos(Sub() Pulsar(f, "AbrirAyuda_Click")))
    End Sub

    <Fact>
    Public Sub Ayuda_ConPagina_LaAbreSinAviso()
        Dim f As frm_Principal = Abrir()
        ' Setting BROWSER to the true command lets xdg-open hand off the page and finish without
        ' opening anything.
        Environment.SetEnvironmentVariable("BROWSER", "true")
        Assert.Empty(Dialogos(Sub() Pulsar(f, "AbrirAyuda_Click")))
    End Sub

End Class
