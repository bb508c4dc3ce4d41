' Runs the breed register screen. The constructors choose the connection, build, colour, size and
' translate the controls, and the Load handler fills grid_razas from RAZAS. MostrarEmpleado then
' copies the grid's current row into the text boxes. Navigation buttons and grid clicks move
' CurrentCell and call MostrarEmpleado again. Typing in a text box switches to edit mode and shows
' the Aceptar/Cancelar panel. _Operacion records which operation cmdAceptar_Click will run, and
' _CodigoCabecera holds the CodB of the record in hand, so both must be set before Aceptar is
' pressed.
Imports System.Data.OleDb
Imports Utilidades
Imports ConfRegional
Imports PanelTactil
Imports Avisos
Imports System.ComponentModel
Imports System.IO
Imports Buscar
Imports Recuperar
Imports System.Reflection


''' <summary>
''' Holds the state shared by the handlers below; the designer half declares the controls and
''' InitializeComponent, which lanzarPrincipal runs.
''' </summary>
Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Built in the Load handler, so calls such as ObtenerTipoLic and ComprobarLimiteItems only
    ''' work once Load has run.
    ''' </summary>
    Private _Utilidades As Utilidades1

    Private _EstadoSistema As Boolean = False

    ''' <summary>
    ''' Created in Load from conexion; every grid and lookup query of this form goes through it.
    ''' </summary>
    Private _ConexionBD As ConexionBD

    Private _MyDataSet As New DataSet

    ''' <summary>
    ''' Set by CargarDatosMigracion and passed to every insert and update together with
    ''' _TablaMigrada; when True, updates also filter on codp.
    ''' </summary>
    Private _OperadorSQL As Boolean = False

    Private _TablaMigrada As String = ""

    ''' <summary>
    ''' Filled by ObtenerNumRegBilletes with a row count and passed as the last argument of each
    ''' Update_BD_Local call; stays -1 if that query returns no row.
    ''' </summary>
    Private _CodEmpleado As Long = -1

    Private _NombreRegistro As String = ""

    ''' <summary>
    ''' The TextChanged handlers only enter edit mode while this is True; its value comes from
    ''' ObtenerRestriccionModificar for this form's name, except that cmdNuevo_Click forces it to
    ''' True.
    ''' </summary>
    Private _SoloConsulta As Boolean = True

    ''' <summary>
    ''' False while InitializeComponent or MostrarEmpleado write into the text boxes, so those
    ''' TextChanged events do not open edit mode; True otherwise.
    ''' </summary>
    Private _MostrarEmpleado As Boolean = True

    ''' <summary>
    ''' CodB of the record shown, or MAX(CODB)+1 after cmdNuevo; it is the key for updates and the
    ''' soft delete, and it excludes the record itself in ComprobarCodigoExistente.
    ''' </summary>
    Private _CodigoCabecera As Long

    ''' <summary>
    ''' Pending operation: "" while browsing, or "NUEVO", "MODIFICAR" or "ELIMINAR"; MostrarEmpleado
    ''' resets it to "".
    ''' </summary>
    Private _Operacion As String

    ''' <summary>
    ''' Empresa of the shown row, or _TablaMigrada after LimpiarFicha; used as the codp filter in
    ''' updates when _OperadorSQL is True.
    ''' </summary>
    Private _DescripcionCabecera As String = ""

    Private _aceptado As Boolean

    ''' <summary>
    ''' pais from FECHA, or "es" when the column is null or the table has no row.
    ''' </summary>
    Dim codigoRegional As String = ""

    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel

    ''' <summary>
    ''' Working database connection, either handed in by the caller or opened by AbrirConexion; it
    ''' is also passed to every form opened from here.
    ''' </summary>
    Private conexion As OleDbConnection
    ''' <summary>
    ''' Created by AbroConexionInformes; the shown code does not open it.
    ''' </summary>
    Private _ConexProc As OleDbConnection

    Private _Redimensionar As Redimensionar
    ''' <summary>
    ''' Created in lanzarPrincipal; it supplies theme colours, focus colours and the edit
    ''' restriction, so the focus handlers need it to exist.
    ''' </summary>
    Private _Colorear As Colorear
    Private _VariablesIniciales As New VariablesIniciales
    ''' <summary>
    ''' _strDisco and _strProc are joined into _strTabla, the table counted by
    ''' ObtenerNumRegBilletes.
    ''' </summary>
    Private _strDisco As String
    Private _strProc As String

    ''' <summary>
    ''' Base size of the form: ResizeBegin stores it, and ResizeEnd and the maximise handler restore
    ''' it before rescaling.
    ''' </summary>
    Dim ancho As Double
    Dim alto As Double
    ''' <summary>
    ''' Language code; any value other than "es" triggers translation. In the parameterless
    ''' constructor it stays Nothing, which VB compares as an empty string, so translation still
    ''' runs.
    ''' </summary>
    Dim idiomaTrad As String

    Private _strTabla As String

    ''' <summary>
    ''' Upper-cased database name from obtenerNombreBD; it decides the help name and whether Frame4
    ''' is hidden.
    ''' </summary>
    Private _nombreBBdd As String

    Private _Idiomas As Idiomas

    ''' <summary>
    ''' The single form handed out by Instance; it is cleared on exit or on a failed licence check,
    ''' and once closed it is disposed, so the next call builds a new form.
    ''' </summary>
    Private Shared _Instance As frm_Principal

    '/**
    ' * CONSTRUCTOR
    ' * @param   conexion		Conexión con Bases de datos para Acceso
    ' * @param   disco			disco activo
    ' * @param   proc			procesador activo
    ' * @param   tamaño		objeto para redimensionar tamaño ventana
    ' * @param   idiomaTrad	idioma al que se traduce el formulario
    ' */
    Public Sub New(ByVal conexion As OleDbConnection, _
                   ByVal disco As String, _
                   ByVal proc As String, _
                   ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)

        ' Parameters are stored before AbroConexionInformes and obtenerNombreBD run, because
        ' obtenerNombreBD reads conexion.
        Me.conexion = conexion
        Me._strDisco = disco
        Me._strProc = proc
        Me._Redimensionar = tamaño
        Me.idiomaTrad = idiomaTrad
        Me._strTabla = _strDisco & _strProc
        'Abrir conexion con la BBDD paralela (conexiones a productos)
        AbroConexionInformes()
        ' Obtenemos el nombre de la BBDD activa
        Me._nombreBBdd = obtenerNombreBD()

        ' lanzarPrincipal runs InitializeComponent, so the controls exist only from here on, and
        ' TraducirFormulario must come after it.
        lanzarPrincipal()
        TraducirFormulario()

    End Sub

    '/**
    ' * CONSTRUCTOR
    ' * 
    ' */
    Public Sub New()

        'obtener el disco y el procesador activo
        ObtenerDisco_Procesador(Me._strDisco, Me._strProc)
        ' ObtenerDisco_Procesador fills _strDisco and _strProc by reference first, so _strTabla is
        ' built from the stored configuration values.
        Me._strTabla = _strDisco & _strProc
        'abrir conexion con esta bbdd para acceso a datos deste producto
        AbroConexionInformes()
        ' Must run before obtenerNombreBD and the Redimensionar below, because both read conexion.
        AbrirConexion()
        'Obtener Base De Datos activa
        Me._nombreBBdd = obtenerNombreBD()
        ' Unlike the other constructor, this one builds its own Redimensionar from the connection
        ' it has just opened.
        Me._Redimensionar = New Redimensionar(conexion, _strDisco, _strProc)

        lanzarPrincipal()
        TraducirFormulario()
    End Sub

    ''' <summary>
    ''' Counts the rows of _strTabla whose codb is 0 or more and stores that count in _CodEmpleado.
    ''' </summary>
    Private Sub ObtenerNumRegBilletes()

        Dim dr As DataTableReader
        dr = _ConexionBD.ConsultaBD_DataTableReader( _
        "select COUNT(*) AS nreg FROM " & _strTabla & _
        " WHERE codb >=0")
        If dr.Read Then
            _CodEmpleado = dr("nreg")
        End If

    End Sub

    'carga los datos de identificación regional
    'recuperando la regional del fabricante
    Public Sub Cargaridentificacionregional()
        ' Reads only the first row of FECHA; a null pais and an empty table both fall back to
        ' "es".
        Dim dr As DataTableReader
        dr = _ConexionBD.ConsultaBD_DataTableReader( _
        "SELECT pais FROM FECHA")

        If dr.Read Then
            'obtenemos el valor
            codigoRegional = IIf(IsDBNull(dr("pais")), "es", dr("pais"))
        Else
            codigoRegional = "es"
        End If

    End Sub

    'carga la tabla DatosMigracion: check y nombre de la tabla migrada
    Public Sub CargarDatosMigracion()
        ' Both flags are reset first, so a missing DatosMigracion row leaves the form in
        ' non-migrated mode.
        _TablaMigrada = ""
        _OperadorSQL = False
        Dim dr As DataTableReader
        dr = _ConexionBD.ConsultaBD_DataTableReader( _
        "SELECT Migrado, NombreTablaMigrada FROM DatosMigracion")

        If dr.Read Then
            If IsDBNull(dr("Migrado")) Then
                _OperadorSQL = False
                _TablaMigrada = ""
            Else
                ' An empty Migrado keeps both values off. "SI" and "False" both switch
                ' _OperadorSQL on and take NombreTablaMigrada. Any other text leaves the reset
                ' values.
                If dr("Migrado") = "" Then
                    _OperadorSQL = False
                    _TablaMigrada = ""
                End If

                If dr("Migrado") = "SI" Then
                    _OperadorSQL = True
                    _TablaMigrada = dr("NombreTablaMigrada")
                End If

                If dr("Migrado") = "False" Then
                    _OperadorSQL = True
                    _TablaMigrada = dr("NombreTablaMigrada")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears the shared instance before closing, so Instance builds a fresh form next time.
    ''' </summary>
    Private Sub Cerrar(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salir.Click
        _Instance = Nothing
        Me.Close()

    End Sub

    ''' <summary>
    ''' Order matters: _ConexionBD and _Utilidades must exist before the queries run, and the grid
    ''' must be filled before MostrarEmpleado reads its current row.
    ''' </summary>
    Private Sub frm_Principal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        _ConexionBD = New Utilidades.ConexionBD(conexion)
        _Utilidades = New Utilidades.Utilidades1(_ConexionBD, _strDisco, _strProc, _nombreBBdd, Application.StartupPath)
        'CODIGO CABECERA
        ObtenerNumRegBilletes()
        CargarDatosMigracion()
        cargarGridRazas()
        'traer el pais para la identificacion regional
        Cargaridentificacionregional()

        MostrarEmpleado()
        'Codigo para labels de introducción de datos según el tipo de BD
        If _nombreBBdd.Contains("INTERNA") Then
            ' Frame4 holds the language list and the zoom and theme buttons; it is hidden when the
            ' database name, stored upper-cased, contains "INTERNA".
            Me.Frame4.Visible = False
        End If
    End Sub

    Public Sub cargarGridRazas()

        ' Rows with a null Raza are left out. Binding adds one column per table field next to the
        ' designer's two, and the loop then leaves visible only the columns named id or raza, in
        ' any letter case.
        Dim str As String = "SELECT * FROM RAZAS WHERE Raza is not null"
        Dim dt As DataTable = _ConexionBD.ConsultaBD_DataTable(str)

        ' Soft-deleted rows (CodB = -1) are left out of the grid.
        dt.DefaultView.RowFilter = "CodB <> -1"
        Me.grid_razas.DataSource = dt

        Dim i As Integer

        For i = 0 To Me.grid_razas.Columns.Count - 1
            Me.grid_razas.Columns(i).Visible = False

            If LCase(Me.grid_razas.Columns(i).Name) = "id" Or LCase(Me.grid_razas.Columns(i).Name) = "raza" Then

                Me.grid_razas.Columns(i).Visible = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies the current grid row, or row 0 when none is current, into the text boxes and the
    ''' header fields; _MostrarEmpleado is False meanwhile so the text changes do not enter edit
    ''' mode.
    ''' </summary>
    Public Sub MostrarEmpleado()
        _MostrarEmpleado = False
        Dim empleado As DataGridViewRow
        Dim row As Long

        ' Clearing first means an empty grid leaves blank fields, with _DescripcionCabecera set to
        ' _TablaMigrada.
        Call LimpiarFicha()

        If (Me.grid_razas.RowCount > 0) Then

            If (Me.grid_razas.CurrentRow Is Nothing) Then
                row = 0
            Else
                row = Me.grid_razas.CurrentRow.Index
            End If

            empleado = Me.grid_razas.Rows(row)

            'ESTOS VALORES SE OBTIENEN CON EL NOMBRE DEL CAMPO CORRESPONDIENTE EN LA QUERY
            Me.txtcodigo.Text = empleado.Cells("id").Value
            Me.txtnombre.Text = IIf(IsDBNull(empleado.Cells("raza").Value), "", empleado.Cells("raza").Value)
            Me.txtObservaciones.Text = IIf(IsDBNull(empleado.Cells("Observaciones").Value), "", empleado.Cells("Observaciones").Value)
            ' SELECT * feeds the grid, so RAZAS must have CodB and Empresa columns; CodB becomes
            ' the key for later saves and deletes.
            _CodigoCabecera = empleado.Cells("CodB").Value

            _DescripcionCabecera = IIf(IsDBNull(empleado.Cells("Empresa").Value), "", empleado.Cells("Empresa").Value)

            empleado = Nothing
        End If

        _MostrarEmpleado = True
        ' Back to browsing, so the next edit is treated as MODIFICAR.
        _Operacion = ""


    End Sub

    '/**
    ' * Muestra un formulario de AYUDA en pantalla.
    ' */
    Private Sub AbrirAyuda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        ' The help name stays empty except for the PRODUCTOSINTERNA database. The page is the
        ' title text with "Registro " removed and lower-cased, under Help in the start folder; for
        ' example, a title "Registro Razas" gives Help\razas.html.
        Dim nombreAyuda As String = ""

        If _nombreBBdd = "PRODUCTOSINTERNA" Then
            nombreAyuda = "AyudaProductosInterna"
        End If

        'se le pasa el nombre de la ayuda html
        _Redimensionar.AbrirAyuda(nombreAyuda, Application.StartupPath & "\Help\" & LCase(Replace(Me.lblTitulo.Text, "Registro ", "")) & ".html")


    End Sub

    '/**
    ' * Abrir Formulario para configurar la Regional.	
    ' */
    Private Sub Regional_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bandera.Click

        ' Reuses ConfRegional's shared form through its Instance property and passes on this
        ' form's connection, sizing and language.
        Dim frm As ConfRegional.frm_Principal
        frm = ConfRegional.frm_Principal.Instance(conexion, _strDisco, _strProc, _Redimensionar, idiomaTrad)
        frm.Show()

    End Sub

    '/**
    ' * Muestra el siguiente registro en pantalla.
    ' */
    Private Sub cmdSiguiente_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSiguiente.Click
        Dim Row As Long

        ' Moves one row down, clamped to the last row; for example, with 5 rows and row 4 current,
        ' Row becomes 5 and is cut back to 4. With no current row it goes to row 1.
        If (Me.grid_razas.RowCount > 0) Then
            If (Me.grid_razas.CurrentRow Is Nothing) Then
                Row = 1
            Else
                Row = Me.grid_razas.CurrentRow.Index + 1
            End If
            If (Row >= Me.grid_razas.Rows.Count) Then
                Row = Me.grid_razas.Rows.Count - 1
            End If
            Me.grid_razas.ClearSelection()
            ' Setting CurrentCell moves CurrentRow, which MostrarEmpleado then reads;
            ' ClearSelection first drops any other highlighted rows.
            Me.grid_razas.CurrentCell = Me.grid_razas.Rows(Row).Cells("id")
            Me.grid_razas.Refresh()
            Call MostrarEmpleado()
        End If

    End Sub

    '/**
    ' * Muestra el último registro en pantalla.
    ' */
    Private Sub cmdUltimo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUltimo.Click
        If (Me.grid_razas.RowCount > 0) Then

            Me.grid_razas.ClearSelection()
            Me.grid_razas.CurrentCell = Me.grid_razas.Rows(Me.grid_razas.RowCount - 1).Cells("id")
            Me.grid_razas.Refresh()
            Call MostrarEmpleado()
        End If
    End Sub

    '/**
    ' * Muestra el registro anterior en pantalla.
    ' */
    Private Sub cmdAnterior_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAnterior.Click
        Dim Row As Long
        ' Moves one row up and stops at row 0.
        If (Me.grid_razas.RowCount > 0) Then
            If (Me.grid_razas.CurrentRow Is Nothing) Then
                Row = 0
            Else
                Row = Me.grid_razas.CurrentRow.Index - 1
                If (Row < 0) Then
                    Row = 0
                End If
            End If
            Me.grid_razas.ClearSelection()
            Me.grid_razas.CurrentCell = Me.grid_razas.Rows(Row).Cells("id")
            Me.grid_razas.Refresh()

            Call MostrarEmpleado()
        End If

    End Sub

    '/**
    ' * Muestra el primer registro en pantalla.
    ' */
    Private Sub cmdPrimero_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrimero.Click
        If (Me.grid_razas.RowCount > 0) Then
            Me.grid_razas.ClearSelection()
            Me.grid_razas.CurrentCell = Me.grid_razas.Rows(0).Cells("id")
            Me.grid_razas.Refresh()

            Call MostrarEmpleado()
        End If
    End Sub

    ''' <summary>
    ''' A header click gives RowIndex -1; that value and any other out-of-range index fall back to
    ''' row 0 before the row is shown.
    ''' </summary>
    Private Sub grid_razas_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_razas.CellClick
        'numero de fila sobre la que se ha hecho click.
        Dim Row As Long = eventArgs.RowIndex

        If Row < 0 Or Row >= Me.grid_razas.Rows.Count Then
            Row = 0
        End If
        Me.grid_razas.ClearSelection()
        Me.grid_razas.CurrentCell = Me.grid_razas.Rows(Row).Cells("id")
        Me.grid_razas.Refresh()
        Call MostrarEmpleado()

    End Sub

    '/**
    '*	muestra el window para hacer la inserción de un nuevo registro.
    '*/
    Private Sub cmdNuevo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNuevo.Click

        ' Runs only while the PRODUCTOSINTERNA item limit is not reached; otherwise the limit
        ' notice is shown modally and nothing changes.
        If _Utilidades.ComprobarLimiteItems("PRODUCTOSINTERNA") = False Then
            ' Forcing True lets the TextChanged events raised by clearing and refilling the fields
            ' open edit mode.
            _SoloConsulta = True
            Me.lblMensajeEliminar.Visible = False

            Call LimpiarFicha()

            'obtenemos el siguiente codigo libre
            ObtenerSiguienteCodigo()

            Me.txtnombre.Focus()

            ' Set last, because the text changes above may already have set MODIFICAR through
            ' ModoCambios; this overwrites it.
            _Operacion = "NUEVO"
        Else
            Dim frmAviso As New frmAvisoLimite(conexion, _strDisco, _strProc, _Redimensionar, idiomaTrad, "PRODUCTOSINTERNA")
            frmAviso.ShowDialog()
        End If
    End Sub

    'obtener el proximo codigo libre
    Private Sub ObtenerSiguienteCodigo()
        ' The new CodB is MAX(CODB)+1, or 1 when MAX is null or no row comes back; for example, a
        ' highest CodB of 41 gives 42.
        Dim strCodigo As String = "SELECT MAX(CODB) AS codigoNum FROM RAZAS"

        Dim dr As DataTableReader

        dr = _ConexionBD.ConsultaBD_DataTableReader(strCodigo)

        If dr.Read Then
            _CodigoCabecera = Long.Parse(IIf(IsDBNull(dr("codigoNum")), 0, dr("codigoNum"))) + 1
        Else
            _CodigoCabecera = 1
        End If

        ' A second query proposes a Codigo; a non-numeric result or no row leaves txtcodigo at
        ' "1".
        strCodigo = "SELECT MIN(codigo) AS codigo from RAZAS where Codigo not in (SELECT Codigo FROM RAZAS)"

        ' Connection strings containing certain names get an aliased form of the same subquery.
        If LCase(conexion.ConnectionString).Contains("migrada") Or LCase(conexion.ConnectionString).Contains("garledex") Then
            strCodigo = "SELECT MIN(codigo) AS codigo from RAZAS where codigo not in(SELECT p.codigo FROM Razas as p)"
        End If

        dr = _ConexionBD.ConsultaBD_DataTableReader(strCodigo)

        If dr.Read Then


            If IsNumeric(dr("codigo")) = False Then
                Me.txtcodigo.Text = ""
            Else
                Me.txtcodigo.Text = dr("codigo") + 1
            End If
        Else
            Me.txtcodigo.Text = "1"
        End If

        If Me.txtcodigo.Text = "" Then
            Me.txtcodigo.Text = "1"
        End If

        ' ComprobarCodigoExistente returns -1 when the proposed Codigo is free. Otherwise the
        ' returned value becomes the candidate and is raised by one until no other record holds
        ' it.
        Dim contador As Long = ComprobarCodigoExistente(Me.txtcodigo.Text)

        If contador > -1 Then
            Me.txtcodigo.Text = contador

            While (ComprobarCodigoExistente(Me.txtcodigo.Text) > -1)
                contador = contador + 1
                Me.txtcodigo.Text = contador
            End While

        End If

    End Sub

    'Función que busca el codigo en la tabla. 
    'Si existe en otro registro devuelve su CodB, 
    'pero si no existe devuelve -1
    Private Function ComprobarCodigoExistente(ByVal cod As String) As Long
        ' Looks for another record whose Codigo equals the numeric value of cod, skipping the
        ' current _CodigoCabecera so a record keeps its own code when saved. Val turns "12a" into
        ' 12 and "" into 0, and InvariantCulture keeps a decimal point in the SQL. Returns that
        ' record's CodB, or -1.
        Dim reader As DataTableReader

        Dim str As String = "SELECT Codigo, CodB FROM Razas WHERE Codigo = " & Val(cod).ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND CodB <> " & _CodigoCabecera & ";"


        reader = _ConexionBD.ConsultaBD_DataTableReader(str)

        Dim codActualizar As Long = -1

        If reader.Read Then
            codActualizar = reader("CodB")
        End If

        reader.Close()
        Return codActualizar
    End Function

    '/**
    '* Limpiar los campos para hacer una nueva inserción.
    '*/
    Private Sub LimpiarFicha()
        ' Each assignment raises TextChanged; MostrarEmpleado guards against edit mode with
        ' _MostrarEmpleado, while cmdNuevo_Click does not.
        Me.txtcodigo.Text = ""

        Me.txtnombre.Text = ""
        Me.txtObservaciones.Text = ""

        ' Holds _TablaMigrada until MostrarEmpleado reads a row's Empresa.
        _DescripcionCabecera = _TablaMigrada
    End Sub

    Private Sub txt_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtObservaciones.GotFocus, txtnombre.GotFocus, txtcodigo.GotFocus


        ' eventSender is late bound, so one handler serves all three text boxes.
        eventSender.BackColor = _Colorear.ObtenerColor_Foco

    End Sub

    Private Sub txt_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtObservaciones.LostFocus, txtnombre.LostFocus, txtcodigo.LostFocus


        ' Restores the theme's text box colour when the focus leaves.
        eventSender.BackColor = _Colorear.ObtenercolorTextBox

    End Sub

    ''' <summary>
    ''' An edit enters edit mode only when _SoloConsulta allows it and the change does not come from
    ''' MostrarEmpleado.
    ''' </summary>
    Private Sub txt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtcodigo.TextChanged, txtnombre.TextChanged, txtObservaciones.TextChanged

        If (_SoloConsulta) = True Then
            If _MostrarEmpleado = True Then
                ModoCambios()
            End If
        End If


    End Sub

    '/**
    ' * cambiar el _SoloConsulta  y hacer restricciones de acceso a
    ' * opciones programadas
    ' */
    Public Sub ModoCambios()

        ' Hides the delete prompt and lays the Aceptar/Cancelar panel over the navigation buttons,
        ' aligned with cmdPrimero.
        Me.lblMensajeEliminar.Visible = False

        Me.fm_boton.Top = 0
        Me.fm_boton.Left = Me.cmdPrimero.Left
        Me.fm_boton.Visible = True

        ' Only an empty _Operacion becomes MODIFICAR, so NUEVO and ELIMINAR survive further typing.
        If _Operacion = "" Then
            _Operacion = "MODIFICAR"
        End If

    End Sub

    '/*
    'Cancelar la inserción.
    ' */
    Private Sub cmdCancelar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelar.Click
        ' Rereads the edit restriction because cmdNuevo_Click forces _SoloConsulta to True.
        Call CancelarCambios()
        _SoloConsulta = _Colorear.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub CancelarCambios()

        ' Hiding the panel and redisplaying the current grid row also resets _Operacion to "".
        Me.fm_boton.Visible = False
        Call MostrarEmpleado()

    End Sub

    ''' <summary>
    ''' Same check as txt_TextChanged; this handler and the two below have no Handles clause.
    ''' </summary>
    Private Sub txtnombre_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If (_SoloConsulta) = True Then
            If _MostrarEmpleado = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub txtCodigoAjeno_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If (_SoloConsulta) = True Then
            If _MostrarEmpleado = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub CambiosFacturacion_keypress(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If (_SoloConsulta) = True Then
            If _MostrarEmpleado = True Then
                ModoCambios()
            End If
        End If

    End Sub

    Private Sub cmdAceptar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAceptar.Click

        ' The clash check runs for every operation. For NUEVO and MODIFICAR, a clash names the
        ' other record's Codigo through ObtenerCodigo and keeps edit mode open.
        Dim cod As Long = ComprobarCodigoExistente(txtcodigo.Text)

        Select Case _Operacion

            Case "NUEVO"
                If cod = -1 Then
                    ' guardar_datos reloads the grid itself, and edit mode closes only when it
                    ' returns True.
                    If guardar_datos() Then
                        CancelarCambios()
                        ' Restores the restriction that cmdNuevo_Click overrode.
                        _SoloConsulta = _Colorear.ObtenerRestriccionModificar(Me.Name)
                    End If

                Else
                    MsgBox("El codigo introducido corresponde a un registro ya existente." & vbCrLf & "Cambie el codigo y vuelva a intentar guardar." & ObtenerCodigo(Str(cod)), MsgBoxStyle.Information, "Información")

                End If

            Case "MODIFICAR"
                If cod = -1 Then
                    If guardar_datos() Then
                        CancelarCambios()
                    End If

                Else
                    MsgBox("El codigo introducido corresponde a un registro ya existente." & vbCrLf & "Cambie el codigo y vuelva a intentar guardar." & ObtenerCodigo(Str(cod)), MsgBoxStyle.Information, "Información")

                End If

            Case "ELIMINAR"
                ' ELIMINAR ignores the clash result and always leaves edit mode.
                eliminar_datos()
                CancelarCambios()

        End Select

    End Sub

    Private Sub cmdEliminar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEliminar.Click

        ' Licence type "0" blocks deletion with the expired notice. Any other type enters edit
        ' mode and marks ELIMINAR, so Aceptar carries out the delete.
        Dim validarTipoLic As String = _Utilidades.ObtenerTipoLic()
        'comprobación de fecha de caducidad
        If validarTipoLic = "0" Then
            Dim frmAviso As New Avisos.frmModCaducado(conexion, _strDisco, _strProc, _Redimensionar, idiomaTrad)
            frmAviso.ShowDialog()
        Else

            ModoCambios()

            ' Set after ModoCambios, which would otherwise leave MODIFICAR.
            _Operacion = "ELIMINAR"
            Me.lblMensajeEliminar.Visible = True
        End If

    End Sub

    '/*
    ' * Función que guarda los datos traidos de la pantalla en la base de datos	
    ' */
    Function guardar_datos() As Boolean

        ' Builds a field = value list with single quotes doubled; for example, the name O'Neil
        ' becomes 'O''Neil'. NUEVO adds Codb and inserts; MODIFICAR updates the row where CodB =
        ' _CodigoCabecera, also filtering on codp = _DescripcionCabecera when _OperadorSQL is
        ' True.
        Dim SentenciaSQL As String = ""
        Dim estado As Boolean = False
        'comprobar datos
        If (ComprobarDatos()) = True Then

            SentenciaSQL = SentenciaSQL & "Codigo = '" & Me.txtcodigo.Text.Replace("'", "''") & "'"
            SentenciaSQL = SentenciaSQL & ", Raza= '" & Me.txtnombre.Text.Replace("'", "''") & "'"
            SentenciaSQL = SentenciaSQL & ", Observaciones = '" & Me.txtObservaciones.Text.Replace("'", "''") & "'"

            If _Operacion = "NUEVO" Then
                SentenciaSQL = SentenciaSQL & ", Codb = '" & Me._CodigoCabecera & "'"

                SentenciaSQL = SentenciaSQL & ";"

                _ConexionBD.Insert_BD_Local("RAZAS", SentenciaSQL, _TablaMigrada, _OperadorSQL, "")

            ElseIf _Operacion = "MODIFICAR" Then

                _ConexionBD.Update_BD_Local("RAZAS", SentenciaSQL, _TablaMigrada, _OperadorSQL, "CodB = " & Me._CodigoCabecera & IIf(_OperadorSQL, " AND codp = '" & _DescripcionCabecera & "'", ""), True, 22, "Modificación de datos de razas", "", _CodEmpleado)

            End If

            ' Reloads the grid, selects the saved row by CodB and shows it; the function returns
            ' True whether or not that row is found.
            Call cargarGridRazas()

            Call BuscarEnGrid(_CodigoCabecera, "", "CodB", "", Me.grid_razas)
            Call MostrarEmpleado()
            estado = True

        End If

        guardar_datos = estado

    End Function

    '/*
    ' * Busca un valor en el grid y selecciona la fila encontrada
    ' */
    Public Function BuscarEnGrid(ByVal TextoABuscar As String, ByVal TextoABuscar2 As String, ByVal Columna As String, ByVal Columna2 As String, ByRef grid As DataGridView) As Boolean
        ' Returns False for an empty search text or an empty grid. With no column name, it scans
        ' every cell and only selects the first matching row, returning False. With a column name,
        ' plus an optional second column compared as text, it moves CurrentCell to the first match
        ' and returns True.
        Dim encontrado As Boolean = False

        If TextoABuscar = String.Empty Then
            Return False
        ElseIf grid.RowCount = 0 Then
            Return False
        Else
            grid.ClearSelection()

            If Columna = String.Empty Then
                Dim filas As IEnumerable(Of DataGridViewRow) = From row As DataGridViewRow In grid.Rows, celda As DataGridViewCell In row.Cells
                                                               Where celda.OwningRow.Equals(row) And celda.Value = TextoABuscar
                                                               Select row

                If filas.Any() Then
                    grid.Rows(filas.FirstOrDefault().Index).Selected = True
                End If
            Else
                Dim filas As IEnumerable(Of DataGridViewRow)

                If Columna2 = String.Empty Then
                    filas = From row As DataGridViewRow In grid.Rows
                            Where row.Cells(Columna).Value = TextoABuscar
                            Select row
                Else
                    filas = From row As DataGridViewRow In grid.Rows
                            Where row.Cells(Columna).Value = TextoABuscar And row.Cells(Columna2).Value.ToString() = TextoABuscar2
                            Select row
                End If

                If filas.Any() Then
                    grid.ClearSelection()
                    grid.CurrentCell = grid_razas.Rows(filas.FirstOrDefault().Index).Cells("id")
                    grid.Refresh()
                    encontrado = True
                End If
            End If

            Return encontrado
        End If
    End Function


    '/*
    ' * Marca el registro actual como eliminado
    ' */
    Private Sub eliminar_datos()
        Dim SentenciaSQL As String
        ' Soft delete: sets CodB to -1 on the row whose CodB is _CodigoCabecera instead of
        ' removing it, then reloads the grid and shows its current row.
        SentenciaSQL = "CodB = -1;"
        _ConexionBD.Update_BD_Local("RAZAS", SentenciaSQL, _TablaMigrada, _OperadorSQL, "CodB = " & _CodigoCabecera, True, 23, "", "", _CodEmpleado)
        Call cargarGridRazas()
        Call MostrarEmpleado()
    End Sub


    Private Sub cmdBuscar_Click(ByVal eventSender As System.Object, ByVal eventargs As System.EventArgs) Handles cmdBuscar.Click

        Dim valor_devuelto As String

        Dim puntoBuscar As New Buscar.Razas

        valor_devuelto = puntoBuscar.Buscar(conexion)

        ' "-1" means nothing was chosen; otherwise the value is split on "*" into a CodB and an
        ' Empresa to look up in the grid.
        If valor_devuelto <> "-1" Then

            Dim tempCod As String = Split(valor_devuelto, "*")(0)
            Dim tempDesc As String = Split(valor_devuelto, "*")(1)

            BuscarEnGrid(tempCod, tempDesc, "CodB", "Empresa", Me.grid_razas)
            Call MostrarEmpleado()

        End If
    End Sub

    ''' <summary>
    ''' Maps 0 to 3 onto the backgrounds of fr_Zoom4 down to fr_Zoom1; any other index returns the
    ''' default Color.
    ''' </summary>
    Private Function Color_TextoMasOscuro(ByVal indice As Object) As System.Drawing.Color

        Select Case indice
            Case 0
                Color_TextoMasOscuro = fr_Zoom4.BackColor
            Case 1
                Color_TextoMasOscuro = fr_Zoom3.BackColor
            Case 2
                Color_TextoMasOscuro = fr_Zoom2.BackColor
            Case 3
                Color_TextoMasOscuro = fr_Zoom1.BackColor
            Case Else

        End Select

    End Function


    Public Function ObtenerNumObservacion(ByVal cod As String) As Long
        ' Next orden for a Codigo is MAX(orden)+1, or 1 when there is no row or the max is null;
        ' for example, a highest orden of 3 gives 4.
        ObtenerNumObservacion = 1
        Dim dr As DataTableReader

        dr = _ConexionBD.ConsultaBD_DataTableReader("SELECT MAX(orden) AS orden FROM Razas WHERE Codigo = " & Val(cod).ToString(System.Globalization.CultureInfo.InvariantCulture))

        If dr.Read Then
            If IsDBNull(dr("orden")) = False Then
                ObtenerNumObservacion = dr("orden") + 1
            End If
        End If

    End Function

    Private Sub cmdRecuperar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRecuperar.Click

        Dim valor_devuelto As String

        Dim puntoRecuperar As New Recuperar.Razas

        valor_devuelto = puntoRecuperar.Recuperar(conexion)


        If (valor_devuelto <> "-1") Then
            ' Unlike cmdBuscar, the grid is reloaded first, so the recovered row is present before
            ' it is searched for.
            Call Me.cargarGridRazas()

            Dim tempCod As String = Split(valor_devuelto, "*")(0)
            Dim tempDesc As String = Split(valor_devuelto, "*")(1)

            BuscarEnGrid(tempCod, tempDesc, "CodB", "Empresa", Me.grid_razas)
            Call MostrarEmpleado()

        End If

    End Sub

    '/*
    'Función que comprueba que se han introducido los datos mínimos
    '*/
    Private Function ComprobarDatos() As Boolean

        ' The code is checked before the name. The first blank field, where spaces alone count as
        ' blank, gets a message and the focus, and False stops the save.
        If Trim(Me.txtcodigo.Text).Length > 0 Then

            If Trim(Me.txtnombre.Text).Length > 0 Then
                ComprobarDatos = True
            Else
                MsgBox("El nombre está vacío.", MsgBoxStyle.Information, "Información")
                Me.txtnombre.Focus()
                ComprobarDatos = False
            End If
        Else
            MsgBox("El código está vacío.", MsgBoxStyle.Information, "Información")
            Me.txtcodigo.Focus()
            ComprobarDatos = False
        End If

    End Function


    Private Function ObtenerCodigo(ByVal codigoAjeno As String) As String
        Dim dr As DataTableReader
        ' Returns the Codigo of the record with the given CodB, or "" if there is none; the save
        ' messages use it to name the clashing record.
        ObtenerCodigo = ""
        dr = _ConexionBD.ConsultaBD_DataTableReader("SELECT Codigo FROM Razas WHERE CodB = " & codigoAjeno)

        If dr.Read Then
            ObtenerCodigo = dr("Codigo")
        End If

    End Function


    ''' <summary>
    ''' Runs after Load, so _Utilidades exists. A failed licence check shows the notice modally,
    ''' clears the instance and closes the form.
    ''' </summary>
    Private Sub frm_Principal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' si la licencia no es de demo sigue, si lo es comprueba la fecha
        If comprobarFechas() = False Then
            'aviso de que debe renovar la licencia
            Dim frmAviso As New Avisos.frmModCaducado(conexion, _strDisco, _strProc, _Redimensionar, idiomaTrad)
            frmAviso.ShowDialog()
            _Instance = Nothing
            Me.Close()
        End If
    End Sub

    '/**
    '* Comprueba la validez del periodo de Licencia.
    '* @return	Devuelve si el periodo de Licencia es válido.
    '*/
    Private Function comprobarFechas() As Boolean
        ' Licence type 3 skips the date check; any other type returns what ComprobarFechas
        ' reports.
        Dim licencia As String = _Utilidades.ObtenerTipoLic()
        Dim retorno As Boolean = True

        If (licencia <> 3) Then

            Dim st As Boolean = _Utilidades.ComprobarFechas(licencia)

            retorno = st

        End If

        Return retorno

    End Function
    '/**
    ' * Muestra el nombre del ensamblado.
    ' */
    Private Sub ImagenTitulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImagenTitulo.Click
        ' Shows the running assembly's name when the title image is clicked.
        lblDll.Text = Assembly.GetExecutingAssembly().GetName.Name
        lblDll.Visible = True

    End Sub


    '/*
    '* Para acceder desde otros formularios.
    '*/
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, _
                   ByVal disco As String, _
                   ByVal proc As String, _
                   ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            ' Creates the form on first use or after it was cleared or closed; later calls bring the
            ' existing form to the front and ignore the new arguments.
            If _Instance Is Nothing OrElse _Instance.IsDisposed Then
                _Instance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _Instance.Activate()
            End If

            Return _Instance
        End Get
    End Property

    '/**
    ' * Función que abre la conexión a la base de datos de los informes. 
    ' * en ella se guarda el idioma que puede estar aplicado
    '*/
    Public Sub AbroConexionInformes()

        ' Builds the connection object for the reports database, relative to the working folder.
        Dim rutaBD As String

        rutaBD = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=Informes\Padron.accdb"

        _ConexProc = New OleDbConnection(rutaBD)

    End Sub

    '/**
    ' * Abre la conexión con la base de datos de trabajo.
    ' */
    Private Sub AbrirConexion()

        ' Opens the working database from the current folder; an error while opening is passed on
        ' to the caller.
        Dim rutaBD As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=BaseDatos.accdb"

        conexion = New OleDbConnection(rutaBD)
        Try
            conexion.Open()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    '/**
    ' * LANZA LOS MÉTODOS QUE INICIALIZAN DESDE EL CONSTRUCTOR.
    ' */
    Public Sub lanzarPrincipal()

        ' Kept False during InitializeComponent, so text set by the designer does not open edit
        ' mode.
        _MostrarEmpleado = False

        'Cargamos los componentes y Cargamos la conexión.
        InitializeComponent()

        _MostrarEmpleado = True

        'DEFINICIÓN DE OBJETOS PARA DARLE FORMATO AL FORMULARIO.
        _Colorear = New Utilidades.Colorear(conexion, _strDisco, _strProc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "-" & Me.GetType().ToString())

        ' Colour is applied first, then sizing: ObtenerDimensiones gives the target size,
        ' CambiarTamaño scales from the designer size to it, and ancho/alto keep the result as the
        ' base for the resize handlers.
        _Colorear.ColorearFormulario(Me)

        'SE ESTABLECE EL TAMAÑO AL FORMULARIO y SUS CONTROLES.
        _Redimensionar.ObtenerDimensiones(ancho, alto)
        'me redimensiona
        Me._Redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        'guardo los valores por defecto
        ancho = Me.Width
        alto = Me.Height

        ' Whether the form starts read-only is decided by its name.
        _SoloConsulta = _Colorear.ObtenerRestriccionModificar(Me.Name)

    End Sub

    '/*
    'función obtener el nombre de la base de datos
    '*/
    Public Function obtenerNombreBD() As String


        Dim nombreBD As String = ""
        ' Takes the data source's file name up to its first dot; for example, Razas.v2.accdb gives
        ' RAZAS. Certain connection strings use the Database property instead, and the result is
        ' upper-cased.
        nombreBD = Split(System.IO.Path.GetFileName(conexion.DataSource), ".")(0)

        If LCase(conexion.ConnectionString).Contains("migrada") Or LCase(conexion.ConnectionString).Contains("garledex") Then
            nombreBD = conexion.Database
        End If

        obtenerNombreBD = UCase(nombreBD)
    End Function


    Private Sub frm_Principal_ResizeBegin(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeBegin
        'guardo los valores por defecto
        ancho = Me.Width
        ' Stores the size before the drag so ResizeEnd can return to it and rescale.
        alto = Me.Height
    End Sub

    Private Sub frm_Principal_ResizeEnd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeEnd
        Dim altoActual, anchoActual As Double
        'obtengo los tamaños en el evento
        'me lleva a los datos por defecto
        anchoActual = Me.Width
        ' The size is read at the end of the drag, the form goes back to the stored size,
        ' CambiarTamaño rescales it, and the outcome becomes the new base.
        altoActual = Me.Height

        Me.Width = ancho
        Me.Height = alto
        'me redimensiona
        Me._Redimensionar.CambiarTamaño(Me, ancho, alto, anchoActual, altoActual, True)
        'guardo los valores definitivos
        ancho = Me.Width
        alto = Me.Height
    End Sub

    ''' <summary>
    ''' Same rescale as ResizeEnd, but only when the window is maximised; other Resize events change
    ''' nothing.
    ''' </summary>
    Private Sub frm_Principal_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        'si esta maximizado

        If Me.WindowState = FormWindowState.Maximized Then

            Dim altoActual, anchoActual As Double
            'obtengo los tamaños en el evento
            'me lleva a los datos por defecto
            anchoActual = Me.Width
            altoActual = Me.Height

            Me.Width = ancho
            Me.Height = alto
            'me redimensiona
            Me._Redimensionar.CambiarTamaño(Me, ancho, alto, anchoActual, altoActual, True)
            'guardo los valores definitivos
            ancho = Me.Width
            alto = Me.Height

        End If

    End Sub


    Private Sub AumentarZoom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom1.Click
        _Redimensionar.ReducirResolucion(Me)
    End Sub
    Private Sub fr_Zoom1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        ' Each zoom button and the flag show their info label while the mouse hovers and hide it
        ' on leave.
        LblInfo_Zoom1.Visible = True
    End Sub
    Private Sub fr_Zoom1_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub
    Private Sub fr_Zoom2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub
    Private Sub fr_Zoom2_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub
    Private Sub fr_Zoom3_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub
    Private Sub fr_Zoom3_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub
    Private Sub fr_Zoom4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub
    Private Sub fr_Zoom4_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub
    Private Sub fr_Zoom4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom4.Click

    End Sub
    'Mientras el mouse este posicionado por encima de la bandera, queremos que muestre el label bandera.
    Private Sub Bandera_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub
    Private Sub Bandera_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub
    Private Sub fr_Zoom2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom2.Click
        ' Advances the colour index, then repaints the whole form with the new theme.
        _Colorear.AumentarIndicecol()

        _Colorear.ColorearFormulario(Me)
    End Sub
    Private Sub fr_Zoom3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fr_Zoom3.Click


    End Sub
    '/**
    ' * Método para traducir al idioma seleccionado
    ' */
    Private Sub TraducirFormulario()
        ' Only language codes other than "es" load translations through conexion.
        If idiomaTrad <> "es" Then
            _Idiomas = New Idiomas()
            _Idiomas.TraducirFormulario(conexion, Me)
        End If
    End Sub

    Private Sub Temporizador_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrIdiomas.Tick

        ' One-shot: the timer disables itself, then shrinks Frame4 so it ends just above
        ' lbIdiomas.
        tmrIdiomas.Enabled = False
        'muevo el formulario para que se vea abajo.
        Frame4.Height = lbIdiomas.Top - 1

    End Sub


    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Reads disco and Proc from the first ConfConex row of the configuration database in the
        ' start folder. Both stay "" when the table is empty, and the temporary connection is
        ' closed afterwards.
        disco = ""
        procesador = ""
        Dim Conexion_tmp As OleDbConnection

        Dim rutaBDObtenerProductos As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\FBaseConf.accdb"

        Conexion_tmp = New OleDbConnection(rutaBDObtenerProductos)
        Conexion_tmp.Open()

        Dim conBD_tmp As Utilidades.ConexionBD
        conBD_tmp = New Utilidades.ConexionBD(Conexion_tmp)

        Dim dr As DataTableReader
        dr = conBD_tmp.ConsultaBD_DataTableReader("SELECT disco, Proc FROM ConfConex")
        If dr.Read Then
            disco = dr("disco")
            procesador = dr("proc")
        End If

        Conexion_tmp.Close()

    End Sub

End Class
