' The helpers the form rests on: saves, themes, edit restriction, sizes and translation.
Public Class UtilidadesTests
    Inherits Entorno

    ''' <summary>
    ''' Takes "UPDATE tabla SET ...": the second word is the table and the text after " SET "
    ''' becomes the assignments. The condition "1 = 1" touches every row, so "UPDATE IDIOMA SET
    ''' Idioma = 'en'" gives table IDIOMA and assignment "Idioma = 'en'".
    ''' </summary>
    Private Sub Ejecutar(ByVal sql As String)
        Dim cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=BaseDatos.accdb")
        cn.Open()
        Call New Utilidades.ConexionBD(cn).Update_BD_Local(sql.Split(" "c)(1), sql.Substring(sql.IndexOf(" SET ") + 5), "", False, "1 = 1", True, 22, "", "", 0)
        cn.Close()
    End Sub

    <Fact>
    Public Sub Guardar_NuevaYBorrado_ComoLosEscribeElFormulario()
        Dim cn As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=BaseDatos.accdb")
        cn.Open()
        Dim bd As New Utilidades.ConexionBD(cn)
        ' Partir's quote toggling keeps the comma inside the value, and IndexOf finds the first
        ' "=" just after Raza. The doubled quotes are stored as single ones.
        bd.Insert_BD_Local("RAZAS", "Codigo = '9', Raza= 'Tudanca, = ''vieja''', Observaciones = '', Codb = '9';", "", False, "")
        ' With operadorSQL True, codp is added as a parameter holding the marker.
        bd.Insert_BD_Local("RAZAS", "Codigo = '10', Raza= 'Betizu', Observaciones = '', Codb = '10';", "EMPRESA2", True, "")
        ' Setting CodB to -1 is the soft delete that Buscar hides and Recuperar reverses.
        bd.Update_BD_Local("RAZAS", "CodB = -1;", "", False, "CodB = 9", True, 23, "", "", 0)
        cn.Close()
        Dim dt As DataTable = Datos("SELECT Raza, CodB, Codigo, codp FROM RAZAS WHERE Codigo >= 9 ORDER BY Codigo")
        Assert.Equal("Tudanca, = 'vieja'", dt.Rows(0)("Raza"))
        Assert.Equal(-1L, dt.Rows(0)("CodB"))
        Assert.True(IsDBNull(dt.Rows(0)("codp")))
        Assert.Equal("EMPRESA2", dt.Rows(1)("codp"))
    End Sub

    <Fact>
    Public Sub Colores_CambianConElBotonYVuelvenAlPrimero()
        Dim f As frm_Principal = Abrir()
        Dim primero As Color = f.BackColor
        Pulsar(f, "fr_Zoom2_Click")
        Assert.NotEqual(primero, f.BackColor)
        Assert.Equal(Color.FromName("SteelBlue"), f.frHijo.BackColor)
        ' The second click returns to the first colour, as the theme index wraps with Mod.
        Pulsar(f, "fr_Zoom2_Click")
        Assert.Equal(primero, f.BackColor)
        f.GetType().GetMethod("txt_GotFocus", Privado).Invoke(f, {f.txtnombre, EventArgs.Empty})
        ' The focused box takes the theme's Foco colour and goes back to its TextBox colour on
        ' losing focus.
        Assert.Equal(Color.FromName("LightBlue"), f.txtnombre.BackColor)
        f.GetType().GetMethod("txt_LostFocus", Privado).Invoke(f, {f.txtnombre, EventArgs.Empty})
        Assert.Equal(Color.FromName("White"), f.txtnombre.BackColor)
    End Sub

    <Fact>
    Public Sub Restriccion_SinPermisoNoSeEntraAEditar()
        ' With Modificar 0 in every row of RESTRICCIONES, typing must not start an edit.
        Ejecutar("UPDATE RESTRICCIONES SET Modificar = 0")
        Dim f As frm_Principal = Abrir()
        f.txtnombre.Text = "Otra"
        Assert.Equal("", Campo(f, "_Operacion"))
    End Sub

    <Fact>
    Public Sub Zoom_ReduceElFormularioYSusControles()
        Dim f As frm_Principal = Abrir()
        Dim antes As Rectangle = f.txtnombre.Bounds
        Dim ancho As Integer = f.Width
        Pulsar(f, "AumentarZoom_Click")
        Assert.True(f.Width < ancho)
        ' Scale moves controls as well as resizing them, so the text box's left edge moves in too.
        Assert.True(f.txtnombre.Width < antes.Width And f.txtnombre.Left < antes.Left)
    End Sub

    <Fact>
    Public Sub Traduccion_CambiaLosTextosAlIdiomaEnUso()
        Ejecutar("UPDATE IDIOMA SET Idioma = 'en'")
        Dim f As frm_Principal = Abrir()
        Assert.Equal("Code", f.lblCodigo.Text)
        ' Label9 has no English entry, so it keeps its Spanish text.
        Assert.Equal("Observaciones", f.Label9.Text)
    End Sub

End Class
