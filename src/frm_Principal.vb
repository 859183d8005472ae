' Supplier form that loads rows from an OleDb database through ConexionBD into grid_Proveedores
' and keeps the grid's current cell and the detail display in step through MostrarEmpleado. Either
' constructor sets up the disk, company and database-name fields, then calls lanzarPrincipal and
' TranslateFormIfNeeded. OnFormLoad rebuilds _database over _connection and creates the
' Utilidades1 limit checker before loading the record id, the migration state, the grid and the
' regional identification, in that order. Each navigation handler picks a row index, makes a cell
' in that row current, refreshes the grid and calls MostrarEmpleado. Adding a supplier is allowed
' or refused by ComprobarLimiteItems; a refusal shows a limit notice modally.
Imports Utilidades
Imports PanelTactil
Imports BotonAyuda
Imports Avisos
Imports Buscar
Imports System.Data.OleDb
Imports Recuperar
Imports ResourceHelpers

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Clase"

    ''' <summary>
    ''' Boolean fields in this region take their starting value from an integer in the embedded
    ''' data, compared with zero.
    ''' </summary>
    Private _initialLoadEnabled As Boolean = EmbeddedDataReader.ReadInt32(2092) <> 0

    ' ''' <summary>
    ' ''' Objeto DataSet donde se cargarán los datos de la BD.
    ' ''' </summary>
    ' ''' <remarks></remarks>
    Private _dataSet As New DataSet

    ' ''' <summary>
    ' ''' Determinar si estamos en migrado o en instalacion normal. Para saber que titulo utilizar cuando 
    ' ''' se esta haciendo SELECT.
    ' ''' </summary>
    ' ''' <remarks></remarks>
    Private _isMigrated As Boolean = EmbeddedDataReader.ReadInt32(2096) <> 0

    ' ''' <summary>
    ' ''' Titulo al que se le están haciendo los select a la BD.
    ' ''' </summary>
    ' ''' <remarks></remarks>
    Private _currentTitle As String = ""

    ''' <summary>
    ''' Overwritten by LoadCurrentRecordId with one column of its query's first row, converted with
    ''' CLng. It keeps this starting value when that query returns no rows.
    ''' </summary>
    Private _currentRecordId As Long = EmbeddedDataReader.ReadInt32(2100)

    Private _currentName As String = ""

    Private _canModify As Boolean = EmbeddedDataReader.ReadInt32(2104) <> 0

    Private _trackChanges As Boolean = EmbeddedDataReader.ReadInt32(2108) <> 0

    Private _currentLanguage As String = ""

    ''' <summary>
    ''' Starts as resource text. Cargaridentificacionregional replaces it during load and copies it
    ''' to Label22.
    ''' </summary>
    Private _regionalIdentification As String = StringResourceReader.ReadString(7103)

    ' ''' <summary>
    ' ''' Abrir la clase donde estan todas las variables.
    ' ''' </summary>
    ' ''' <remarks></remarks>
    Private _initialVariables As New VariablesIniciales

#End Region

#Region "Generador de Codigo"

    ' Acciones de edición que guarda _editAction: alta, modificación y borrado.
    Private Const C_LEER As String = "LEER"
    Private Const C_MODIFICANDO As String = "MODIFICANDO"
    Private Const C_ELIMINAR As String = "ELIMINAR"

    ' Código que se propone cuando no hay ningún proveedor.
    Private Const CAIRES As String = "1"

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Builds the form over a connection the caller supplies and reuses the caller's Redimensionar.
    ''' _diskAndProcessor is the disk and processor strings joined, and LoadCurrentRecordId places it
    ''' inside its query text.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String,
           ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)

        ' Asignar a variables los datos de conexion y disco-procesador
        _connection = conexion
        Me._disk = disco
        Me._processor = proc
        Me._resizer = tamaño
        Me._translationLanguage = idiomaTrad
        Me._diskAndProcessor = Me._disk + Me._processor

        AbroConexionInformes()

        ' Obtener el nombre de la BD
        Me._databaseName = obtenerNombreBD()

        lanzarPrincipal()
        TranslateFormIfNeeded()
    End Sub

    ''' <summary>
    ''' Resolves the disk and processor itself by passing _disk and _processor to
    ''' ObtenerDisco_Procesador before they are joined. It then opens its own ConexionBD and builds
    ''' a Redimensionar from that connection instead of receiving one.
    ''' </summary>
    Public Sub New()

        ' Obtener el disco y procesador de la BD
        ObtenerDisco_Procesador(Me._disk, Me._processor)
        Me._diskAndProcessor = Me._disk + Me._processor

        AbroConexionInformes()

        ' Abrir la conexion a las BDs.
        _database = ConexionBD.AbrirConexion()
        ' _connection must be taken from the opened ConexionBD before the Redimensionar below is
        ' built, because that helper is constructed from it.
        _connection = _database._conexion

        ' Obtener el nombre de la BD 
        Me._databaseName = obtenerNombreBD()

        ' Redimensionar
        _resizer = New Redimensionar(_connection, Me._disk, Me._processor)

        lanzarPrincipal()
        TranslateFormIfNeeded()
    End Sub

#End Region

#Region "Funciones y Procedimientos"

    ''' <summary>
    ''' Runs one query built from two resource strings around _diskAndProcessor. If a row comes
    ''' back, one of its columns becomes _currentRecordId; with no row the field keeps its previous
    ''' value.
    ''' </summary>
    Private Sub LoadCurrentRecordId()
        Dim M_rPeticion As DataTableReader
        M_rPeticion = _database.ConsultaBD_DataTableReader(StringResourceReader.ReadString(203) & _diskAndProcessor & StringResourceReader.ReadString(328))
        If M_rPeticion.Read Then
            _currentRecordId = CLng(M_rPeticion(StringResourceReader.ReadString(331)))
        End If
    End Sub

    ''' <summary>
    ''' CarIdentRegEmpresa -- Carga la identificacion carga la identificacion regional de la empresa del proveedor al que se va a modificar.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Cargaridentificacionregional()

        Dim M_rPeticion As DataTableReader
        M_rPeticion = _database.ConsultaBD_DataTableReader(StringResourceReader.ReadString(348))
        If M_rPeticion.Read Then
            ' IIf evaluates both branches, so the column is read even when it is DBNull; only the
            ' chosen value is assigned.
            _regionalIdentification = IIf(IsDBNull(M_rPeticion(StringResourceReader.ReadString(459))), StringResourceReader.ReadString(502), M_rPeticion(StringResourceReader.ReadString(459)))
        Else
            _regionalIdentification = StringResourceReader.ReadString(502)
        End If

        Label22.Text = _regionalIdentification
    End Sub

    ''' <summary>
    ''' Carga los datos de si estamos en migrado o no.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CargarDatosMigracion()

        _currentTitle = ""

        _isMigrated = EmbeddedDataReader.ReadInt32(44) <> 0

        Dim M_rPeticion As DataTableReader
        M_rPeticion = _database.ConsultaBD_DataTableReader(StringResourceReader.ReadString(517))
        If M_rPeticion.Read Then
            If IsDBNull(M_rPeticion(StringResourceReader.ReadString(610))) Then
                _isMigrated = EmbeddedDataReader.ReadInt32(48) <> 0
                _currentTitle = ""
            Else

                ' These are separate Ifs, not ElseIf. If two of the compared values coincide, the
                ' last matching If decides _isMigrated and _currentTitle.
                If M_rPeticion(StringResourceReader.ReadString(610)) = "" Then
                    _isMigrated = EmbeddedDataReader.ReadInt32(56) <> 0
                    _currentTitle = ""
                End If

                If M_rPeticion(StringResourceReader.ReadString(610)) = StringResourceReader.ReadString(633) Then
                    _isMigrated = EmbeddedDataReader.ReadInt32(64) <> 0
                    _currentTitle = M_rPeticion(StringResourceReader.ReadString(636))
                End If

                If M_rPeticion(StringResourceReader.ReadString(610)) = StringResourceReader.ReadString(661) Then
                    _isMigrated = EmbeddedDataReader.ReadInt32(72) <> 0
                    _currentTitle = M_rPeticion(StringResourceReader.ReadString(636))
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Abandonar ficha
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnExitClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        _instance = Nothing
        MyBase.Close()
    End Sub

    ''' <summary>
    ''' Controla la carga del Formulario, así como la carga del Grid.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Abrir la conexión de la clase Conexión
        _database = New ConexionBD(_connection)

        ' Built after _database is replaced, so the limit check queries through the same
        ' ConexionBD as the loaders below.
        _licenseChecker = New Utilidades1(_database, Me._disk, Me._processor, _databaseName, Application.StartupPath)

        LoadCurrentRecordId()

        ' Cargar los datos de si estamos en migrado o no.
        CargarDatosMigracion()

        'Cargar los datos del grid Proveedores.
        cargarGridProveedores()

        Cargaridentificacionregional()

        MostrarEmpleado()

        ' Frame4's visibility changes only when the database name contains the resource substring;
        ' otherwise it keeps its existing setting.
        If _databaseName.Contains(StringResourceReader.ReadString(664)) Then
            Frame4.Visible = EmbeddedDataReader.ReadInt32(76) <> 0
        End If

    End Sub

    ''' <summary>
    ''' Carga el grid de PROVEEDORES.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub cargarGridProveedores()

        ' The query text comes whole from the string resources, and the DataTable is bound
        ' directly, so the grid columns follow the query's result columns.
        Me.grid_Proveedores.DataSource = _database.ConsultaBD_DataTable(StringResourceReader.ReadString(671))

        'Ocultamos las columnas que no nos sirven.
        For ID As Integer = EmbeddedDataReader.ReadInt32(84) To Me.grid_Proveedores.Columns.Count - EmbeddedDataReader.ReadInt32(80) Step EmbeddedDataReader.ReadInt32(112)
            ' For each column in the range set by an embedded start, end offset and step,
            ' visibility is first set from one embedded flag. Columns whose lower-cased name
            ' matches either of two resource names then get a second flag, so those two can differ
            ' from the rest. The resource names only match if they are written in lower case.
            Me.grid_Proveedores.Columns(ID).Visible = EmbeddedDataReader.ReadInt32(88) <> 0
            If LCase(Me.grid_Proveedores.Columns(ID).Name) = StringResourceReader.ReadString(835) Or LCase(Me.grid_Proveedores.Columns(ID).Name) = StringResourceReader.ReadString(862) Then
                Me.grid_Proveedores.Columns(ID).Visible = EmbeddedDataReader.ReadInt32(108) <> 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' Muestra la ayuda del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnHelpClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click

        ' Stays empty unless the database name equals a resource value. AbrirAyuda receives it
        ' together with a path built from the startup folder, a resource segment, and the title
        ' text lower-cased with a resource substring removed, followed by a resource suffix.
        ' Replace's start, count and comparison mode come from embedded integers.
        Dim vent_ayuda As String = ""

        'Se modifica el path de la ayuda en funcion de la instalacion (demo/profesional/inicio)
        If _databaseName = StringResourceReader.ReadString(1338) Then
            vent_ayuda = StringResourceReader.ReadString(1361)
        End If
        ' Abrir la ventana de Ayuda pasandole el Path en el cual se encuentra.
        _resizer.AbrirAyuda(vent_ayuda, Application.StartupPath + StringResourceReader.ReadString(1448) + LCase(Replace(lblTitulo.Text, StringResourceReader.ReadString(1465), "", EmbeddedDataReader.ReadInt32(472), EmbeddedDataReader.ReadInt32(476), CType(EmbeddedDataReader.ReadInt32(480), CompareMethod))) + StringResourceReader.ReadString(1468))

    End Sub

#End Region

#Region "Paginacion"

    ''' <summary>
    ''' Gets the form from ConfRegional.frm_Principal.Instance, passing this form's connection,
    ''' disk, processor, resizer and _translationLanguage. Show opens it modelessly, so this form
    ''' stays usable alongside it.
    ''' </summary>
    Private Sub OnOpenRegionalConfig(ByVal sender As System.Object, ByVal e As EventArgs) Handles Bandera.Click
        ConfRegional.frm_Principal.Instance(_connection, _disk, _processor, _resizer, _translationLanguage).Show()
    End Sub

    ''' <summary>
    ''' Acts only when RowCount exceeds an embedded threshold. With no CurrentRow, an embedded index
    ''' is used; otherwise the current index plus an embedded step. If(...,1,0) turns the Rows.Count
    ''' check into an integer compared with an embedded value, and when it matches, the index becomes
    ''' Rows.Count minus an embedded offset.
    ''' </summary>
    Private Sub OnNextRowClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSiguiente.Click
        If grid_Proveedores.RowCount > EmbeddedDataReader.ReadInt32(484) Then
            'determinar si es la última
            Dim row As Long
            If grid_Proveedores.CurrentRow Is Nothing Then
                row = EmbeddedDataReader.ReadInt32(488)
            Else
                row = grid_Proveedores.CurrentRow.Index + EmbeddedDataReader.ReadInt32(492)
            End If
            If If(row < grid_Proveedores.Rows.Count, 1, 0) = EmbeddedDataReader.ReadInt32(496) Then
                row = grid_Proveedores.Rows.Count - EmbeddedDataReader.ReadInt32(500)
            End If

            grid_Proveedores.ClearSelection()
            grid_Proveedores.CurrentCell = grid_Proveedores.Rows(row).Cells(StringResourceReader.ReadString(1479))
            grid_Proveedores.Refresh()
            MostrarEmpleado()
        End If

    End Sub

    ''' <summary>
    ''' Última Empresa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnLastRowClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUltimo.Click
        If grid_Proveedores.RowCount > EmbeddedDataReader.ReadInt32(504) Then
            grid_Proveedores.ClearSelection()
            grid_Proveedores.CurrentCell = grid_Proveedores.Rows(grid_Proveedores.RowCount - EmbeddedDataReader.ReadInt32(508)).Cells(StringResourceReader.ReadString(1479))
            grid_Proveedores.Refresh()
            MostrarEmpleado()
        End If
    End Sub

    ''' <summary>
    ''' Works like the next-row handler in reverse: it subtracts an embedded step from the current
    ''' index, and any result below an embedded lower bound is replaced with an embedded index.
    ''' </summary>
    Private Sub OnPreviousRowClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnterior.Click
        If grid_Proveedores.RowCount > EmbeddedDataReader.ReadInt32(512) Then
            Dim row As Long
            If grid_Proveedores.CurrentRow Is Nothing Then
                row = EmbeddedDataReader.ReadInt32(516)
            Else
                row = grid_Proveedores.CurrentRow.Index - EmbeddedDataReader.ReadInt32(520)
                'si el valor es menor que 0, lanzamos la primera fila
                If row < EmbeddedDataReader.ReadInt32(524) Then row = EmbeddedDataReader.ReadInt32(528)
            End If
            grid_Proveedores.ClearSelection()
            grid_Proveedores.CurrentCell = grid_Proveedores.Rows(row).Cells(StringResourceReader.ReadString(1479))
            grid_Proveedores.Refresh()
            MostrarEmpleado()
        End If
    End Sub

    ''' <summary>
    ''' Primera Empresa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnFirstRowClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrimero.Click

        ' Jumps to a row index taken from the embedded data when RowCount exceeds the threshold.
        ' Setting CurrentCell also moves CurrentRow, which the other handlers read.
        If grid_Proveedores.RowCount > EmbeddedDataReader.ReadInt32(532) Then
            grid_Proveedores.ClearSelection()
            grid_Proveedores.CurrentCell = grid_Proveedores.Rows(EmbeddedDataReader.ReadInt32(536)).Cells(StringResourceReader.ReadString(1479))
            grid_Proveedores.Refresh()
            MostrarEmpleado()
        End If
    End Sub

    ''' <summary>
    ''' Does not trust the clicked index. Indexes below an embedded bound (a header click gives -1)
    ''' or not below Rows.Count, as decided through the embedded comparison, are replaced with an
    ''' embedded index. It then follows the same select, refresh and display steps as the buttons.
    ''' </summary>
    Private Sub OnGridCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grid_Proveedores.CellClick

        Dim indice As Long

        indice = e.RowIndex
        If indice < EmbeddedDataReader.ReadInt32(540) Or If(indice < grid_Proveedores.Rows.Count, 1, 0) = EmbeddedDataReader.ReadInt32(544) Then indice = EmbeddedDataReader.ReadInt32(548)

        grid_Proveedores.ClearSelection()
        grid_Proveedores.CurrentCell = grid_Proveedores.Rows(indice).Cells(StringResourceReader.ReadString(1479))
        grid_Proveedores.Refresh()
        MostrarEmpleado()
    End Sub

    ''' <summary>
    ''' Asks _licenseChecker about the resource-named item kind. When the Boolean-as-integer result
    ''' equals the embedded value, it sets the modify flag and the delete message's visibility, clears the fields,
    ''' assigns the next code, focuses the name box and records the edit action. Otherwise
    ''' frmAvisoLimite opens with ShowDialog, which blocks this form until the notice closes.
    ''' </summary>
    Private Sub OnAddClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        'crear proveedor
        If If(_licenseChecker.ComprobarLimiteItems(StringResourceReader.ReadString(1506)), 1, 0) = EmbeddedDataReader.ReadInt32(552) Then

            _canModify = EmbeddedDataReader.ReadInt32(556) <> 0

            lblMensajeEliminar.Visible = EmbeddedDataReader.ReadInt32(560) <> 0

            'Limpiar todos los campos del Proveedor. Ponerlos a en Blanco
            ClearFields()

            AssignNextCode()

            'Poner el foco en el Nombre del proveedor para teclear inmediatamente.
            txtnombre.Focus()

            'Guardamos si estamos insertando o actualizando un proveedor
            _editAction = StringResourceReader.ReadString(1529)

        Else
            Dim AvisoLimite As New Avisos.frmAvisoLimite(_connection, _disk, _processor, _resizer, _translationLanguage, StringResourceReader.ReadString(1506))
            AvisoLimite.ShowDialog()
            AvisoLimite.Dispose()
        End If
    End Sub

#End Region

End Class
