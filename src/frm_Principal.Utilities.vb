' Supporting routines for the supplier form: photo and colour pickers, search and recovery, key
' filters, validation, licence checks, the single-instance accessor and startup. The photo and
' colour pickers store their choice in the Tag of picFoto or picColor, which guardar_datos saves
' and MostrarEmpleado reads back. Search and recovery both split the returned string, select a
' grid row through BuscarEnGrid and then redraw with MostrarEmpleado. The shared _instance is set
' only by Instance and cleared on closing, so the next Instance call builds a fresh form.
Imports System.IO
Imports Utilidades
Imports System.Data.OleDb
Imports ResourceHelpers

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    'UTILIDADES
    '////////////////////////////////////////////////////////////////////////////////////////////////////////

    'CONEXIÓN
    '//////////////////////////////////////////////////////////////////////////////
    'SEGURIDAD
    '/////////////////////////////////////////////////////////////////////////////

    Private Sub SelectPhoto()

        ' The dialog starts in the executable's folder and accepts only jpg, gif or png files.
        Dim dlgAbrir As OpenFileDialog = New OpenFileDialog()
        dlgAbrir.Title = "Seleccionar fichero"
        dlgAbrir.InitialDirectory = Application.StartupPath
        dlgAbrir.Filter = "Ficheros de imagen (*.jpg, *.gif, *.png)|*.jpg;*.gif;*.png"
        dlgAbrir.FilterIndex = 1
        dlgAbrir.RestoreDirectory = True
        If dlgAbrir.ShowDialog() = DialogResult.OK Then
            Dim s As String = dlgAbrir.FileName
            If s.Length > 0 Then

                ' The Tag holds the file path, which is the value guardar_datos stores as Foto.
                picFoto.Tag = s
                picFoto.Load(s)
                ' Change mode needs both flags, the same gate as the field-change handlers.
                If _canModify Then
                    If _trackChanges Then
                        ModoCambios()
                    End If
                End If

            End If
        Else

        End If
    End Sub


    Private Sub DeleteRecord()

        ' The Configuracion row whose campo is 'Lopd' gets its Sql column set to a number read
        ' from embedded data.
        Dim query As String = "UPDATE Configuracion SET Sql='" & EmbeddedDataReader.ReadInt32(1076) & "' WHERE campo='Lopd'"
        _database.Update_BD_Local(StringResourceReader.ReadString(3136), query, _currentTitle, _isMigrated, "WHERE Campo ='Lopd' AND Sql='" & _lastRecordId, True, CStr(EmbeddedDataReader.ReadInt32(1084)), "", "", _currentRecordId)

        ' The grid is reloaded before MostrarEmpleado, so the redraw reads the reloaded grid's
        ' current row.
        cargarGridProveedores()
        MostrarEmpleado()

    End Sub

    Private Sub OnSearchClick(sender As System.Object, e As System.EventArgs) Handles cmdBuscar.Click
        'REALIZAR BÚSQUEDA
        '///////////////////////////////////////////////////////////////////////////////////////////////////
        Dim campo As String
        ' The search window returns "PROVEEDORES" when nothing was found, otherwise two texts
        ' joined by "||".
        Dim Busqueda As Buscar.Proveedores = New Buscar.Proveedores

        'Llamo a la función de BusquedaExterna que devuelve una string y se la asigno
        '/////////////////////////////////////////////////////////////////////////////
        campo = Busqueda.Buscar(_connection)


        'y si hemos encontrado algún registro en la búsqueda...
        '//////////////////////////////////////////////////////////////////////////
        If campo <> "PROVEEDORES" Then

            '...nos posicionamos en ese registro
            '////////////////////////////////////

            Dim campobuscado As String = Split(campo, "||")(0)
            ' Taking element 1 of the split needs a "||" in the returned string.
            Dim campoPos As String = Split(campo, "||")(1)
            ' The first part is matched against the codigo column and the second against Nombre.
            BuscarEnGrid(campobuscado, campoPos, "codigo", "Nombre", grid_Proveedores)
            MostrarEmpleado()

        End If

    End Sub

    Private Function GetZoomButtonColor(idDato As Object) As System.Drawing.Color
        Dim devolver As System.Drawing.Color
        ' The ids map in reverse order, so 1 gives fr_Zoom4's colour and 4 gives fr_Zoom1's; any
        ' other id returns the Color default, Color.Empty.
        Select Case idDato
            Case 1
                devolver = fr_Zoom4.BackColor

            Case 2
                devolver = fr_Zoom3.BackColor

            Case 3
                devolver = fr_Zoom2.BackColor

            Case 4
                devolver = fr_Zoom1.BackColor

            Case Else

        End Select
        Return devolver
    End Function


    Public Function ObtenerNumObservacion(cod As String) As Long

        'Consultamos que última observación del proveedor para sacar el num Observacion y sumarle uno
        '////////////////////////////////////////////////////////////////////////////////////////////////
        Dim numObserv As Long = 0
        ' The code is placed unquoted in the SQL text, so it must be a numeric literal.
        Dim readerobserv As DataTableReader = _database.ConsultaBD_DataTableReader("SELECT max(NumObservacion) from ObservProveedores WHERE CodProveedor=" & cod)

        If readerobserv.Read() Then
            ' The unnamed MAX column is read under the name Expr1000; a NULL maximum, meaning no
            ' observations yet, keeps the result 0, while a maximum of 4 gives 5.
            If IsDBNull(readerobserv("Expr1000")) = False Then
                numObserv = readerobserv("Expr1000") + 1
            End If

        End If

        Return numObserv

    End Function

    Private Sub OnRecoverClick(sender As System.Object, e As System.EventArgs) Handles cmdRecuperar.Click

        'PREGUNTO SI EL MODO DE LICENCIA ES DEMO, SI LO ES LANZO EL FORMULARIO DE AVISO
        '//////////////////////////////////////////////////////////////////////////////////////////////
        'Compruebo que tipo de licencia es. De demo o no.
        '//////////////////////////////////////////////////////////////////////////////////////////////
        Dim tipoLic As String
        tipoLic = _licenseChecker.ObtenerTipoLic
        ' A licence type equal to this resource string opens the notice and stops, so no recovery
        ' happens.
        If tipoLic = StringResourceReader.ReadString(2504) Then
            Dim modAvisos As New Avisos.frmModCaducado(_connection, _disk, _processor, _resizer, _translationLanguage)
            modAvisos.ShowDialog()

            Exit Sub
        Else

            Dim campoRecuperado As String
            Dim recuperador As Recuperar.Proveedores = New Recuperar.Proveedores

            'Llamo a la función de RecuperarExterna que devuelve una string y se la asigno
            '/////////////////////////////////////////////////////////////////////////////////
            campoRecuperado = recuperador.Recuperar(_connection)

            'y si hemos encontrado algún registro en la búsqueda...
            'Si recuperamos campoRecuperado significa que hemos encontrado un registro.
            '//////////////////////////////////////////////////////////////////////////
            If campoRecuperado <> "PROVEEDORES" Then

                ' The grid is reloaded first so that the recovered supplier has a row that
                ' BuscarEnGrid can select.
                cargarGridProveedores()

                '...nos posicionamos en ese registro
                '////////////////////////////////////
                Dim campobuscado As String = Split(campoRecuperado, "||")(0)
                Dim campoPos As String = Split(campoRecuperado, "||")(1)
                BuscarEnGrid(campobuscado, campoPos, "codigo", "Nombre", grid_Proveedores)
                MostrarEmpleado()

            End If
        End If


    End Sub

    Private Sub OnFaxKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFax.KeyPress
        Dim c As New Utilidades.Comprobaciones
        ' The character returned by the checker replaces the typed one, so whatever it returns is
        ' what reaches the box.
        e.KeyChar = c.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub OnPhoneKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTlfFijo.KeyPress
        Dim c As New Utilidades.Comprobaciones
        e.KeyChar = c.textoSoloNumeros(e.KeyChar)
    End Sub

    ''' <summary>
    ''' One handler covers the postcode, account, due-date and payment-day boxes.
    ''' </summary>
    Private Sub OnNumberKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress, txtCuenta4.KeyPress, txtCuenta3.KeyPress, txtCuenta2.KeyPress, txtCuenta1.KeyPress, txtVencimiento3.KeyPress, txtVencimiento2.KeyPress, txtVencimiento1.KeyPress, txtPago.KeyPress
        Dim c As New Utilidades.Comprobaciones
        e.KeyChar = c.textoSoloNumeros(e.KeyChar)
    End Sub

    ''' <summary>
    ''' The code is checked before the name, so when both are blank only the code message appears;
    ''' whitespace-only text counts as blank because it is trimmed.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        'Validamos que no se queden vacíos ni el código ni el nombre
        '////////////////////////////////////////////////////////////////////////////////////////////////////

        If Trim(txtcodigo.Text).Length > 0 Then
            If Trim(txtnombre.Text).Length > 0 Then

                Return True

            Else
                MsgBox("Debe rellenar al menos el Nombre del proveedor", MsgBoxStyle.Information, "Comprobaciones")
                ' Focus goes to the empty box so the user can fill it straight away.
                txtnombre.Focus()
                Return False
            End If


        Else
            MsgBox("Debe rellenar al menos el cod del Proveedor", MsgBoxStyle.Information, "Comprobaciones")
            txtcodigo.Focus()
            Return False

        End If
    End Function

    Private Function GetNameByAccount(cCuentaReparto As String) As String
        'Consultamos el nombre del proveedor de la cuenta indicada
        '////////////////////////////////////////////////////////////////////////////////////////////////
        Dim DescProveedor As String = ""
        ' The account text is placed unquoted in the SQL; an empty string is returned when no
        ' supplier has that account.
        Dim readerobserv As DataTableReader = _database.ConsultaBD_DataTableReader("SELECT Proveedor from Proveedores WHERE Cuenta=" & cCuentaReparto)
        If readerobserv.Read() Then
            DescProveedor = readerobserv("Proveedor")
        End If
        Return DescProveedor
    End Function


    Private Sub OnPickColorClick(sender As System.Object, e As System.EventArgs) Handles lblEjemploColor.Click, picColor.Click

        PickColor()
        ' Set once the dialog closes, whether or not a colour was accepted.
        _colorSelected = True


    End Sub

    Private Sub PickColor()
        Dim colorDialogo As New System.Windows.Forms.ColorDialog

        If colorDialogo.ShowDialog = DialogResult.OK Then
            ' ToArgb gives an Integer stored as text, which MostrarEmpleado turns back into a
            ' colour with CInt and Color.FromArgb.
            Dim s As String = colorDialogo.Color.ToArgb()
            If s.Length > 0 Then

                picColor.Tag = s
                picColor.BackColor = colorDialogo.Color
                lblEjemploColor.BackColor = colorDialogo.Color

                If _canModify Then
                    If _trackChanges Then
                        ModoCambios()
                    End If
                End If

            End If
        Else

        End If

    End Sub

    Private Sub OnNextRecordClick(sender As Object, e As EventArgs) Handles bt_botonSig.Click
        ' Val reads a non-numeric position as 0, so "3" becomes 4 and "" becomes 1.
        lblPos.Text = Val(lblPos.Text) + 1

        bt_botonAnt.Visible = True
    End Sub

    Private Sub OnPreviousRecordClick(sender As Object, e As EventArgs) Handles bt_botonAnt.Click
        lblPos.Text = Val(lblPos.Text) - 1

        ' Stepping from 1 to 0 hides the previous button; the next button shows it again.
        If Val(lblPos.Text) < 1 Then bt_botonAnt.Visible = False
    End Sub

    Private Sub OnSurchargeKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRecEquiv.KeyPress
        Dim c As New Utilidades.Comprobaciones
        ' textoNumerico also receives the box itself, unlike textoSoloNumeros used for the other
        ' fields.
        e.KeyChar = c.textoNumerico(e.KeyChar, sender)
    End Sub

    Private Sub OnTaxKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImpuesto.KeyPress
        Dim c As New Utilidades.Comprobaciones
        e.KeyChar = c.textoNumerico(e.KeyChar, sender)
    End Sub

    Private Sub OnDiscountKeyPress(sender As Object, e As KeyPressEventArgs) Handles cbDescuento.KeyPress
        Dim c As New Utilidades.Comprobaciones
        e.KeyChar = c.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub OnFormLoad2(sender As Object, e As EventArgs) Handles Me.Shown
        ' When IsLicenseValid returns True, the notice is shown modally and the form closes
        ' itself; _instance is cleared first so Instance builds a new form next time.
        If IsLicenseValid() = True Then
            Dim modAvisos As New Avisos.frmModCaducado(_connection, _disk, _processor, _resizer, _translationLanguage)
            modAvisos.ShowDialog()
            _instance = Nothing
            Me.Close()
        End If


    End Sub

    Private Function IsLicenseValid() As Boolean
        Dim tipoLic As String = _licenseChecker.ObtenerTipoLic

        Dim devolver As Boolean = False
        ' The licence type string is compared with the number 1, and only then are its dates
        ' checked; any other type returns False.
        If tipoLic = 1 Then
            devolver = _licenseChecker.ComprobarFechas(tipoLic)
        End If

        Return devolver
    End Function

    Private Sub OnHeaderPaint(sender As Object, e As PaintEventArgs) Handles fr_cabecera.Paint

    End Sub


    Private Sub OnFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference lets the next Instance call construct a new form instead
        ' of activating a closed one.
        _instance = Nothing
    End Sub

    Private Sub OnShowAssemblyName(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        ' The label shows the executing assembly's short name.
        AssemblyLabel.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName.Name
        AssemblyLabel.Visible = True
    End Sub

    ''' <summary>
    ''' The first call constructs the form with these arguments; while _instance is set, later calls
    ''' ignore their arguments, activate the existing form and return it.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_Principal
        Get
            If _instance Is Nothing Then
                _instance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    Public Sub AbroConexionInformes()
        ' Builds the reports connection object without opening it.
        Dim cadena As String = "Provider=vfpoledb ;Data Source=" & vbCrLf
        _reportsConnection = New OleDbConnection(cadena)
    End Sub


    Private Sub OpenDatabaseConnection()
        'Abrimos la base de datos con la cadena de conexión
        '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Dim rutaBD As String = StringResourceReader.ReadString(4137)
        ' The connection string comes from a string resource, and an opening failure is rethrown
        ' unchanged to the caller.
        _connection = New OleDbConnection(rutaBD)
        Try
            _connection.Open()
        Catch ex As Exception
            Throw
        End Try


    End Sub

    Public Sub lanzarPrincipal()

        ' InitializeComponent raises change events while building controls, and the gate is closed
        ' again straight after; MostrarEmpleado is what reopens it.
        _trackChanges = True

        InitializeComponent()
        tmrIdiomas.Enabled = True

        'Rescatamos el idioma con el que hay que colorear el formulario
        '////////////////////////////////////////////////////////////////
        _trackChanges = False
        ' The colorizer is keyed by assembly name plus form type, so each form gets its own
        ' settings.
        _colorizer = New Utilidades.Colorear(_connection, _disk, _processor, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & "-" & Me.GetType.ToString)
        _colorizer.ColorearFormulario(Me)

        ' The two baseline fields go to ObtenerDimensiones and then serve as the target size of
        ' the first rescale.
        _resizer.ObtenerDimensiones(_originalWidth, _originalHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _originalWidth, _originalHeight)
        ' The post-rescale size becomes the baseline read by the resize handlers.
        _originalWidth = Me.Width
        _originalHeight = Me.Height

        ' The modify restriction is read last, once the colorizer exists.
        _canModify = _colorizer.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""


        ' The name is the data-source file name cut at its first dot and upper-cased, so
        ' "C:\data\ventas.mdb" gives "VENTAS".
        nombreBD = Split(Path.GetFileName(_connection.DataSource), ".")(0)

        ' When the connection string contains either marker, the connection's Database property is
        ' used instead.
        If LCase(_connection.ConnectionString).Contains("gescom") Or LCase(_connection.ConnectionString).Contains("clientes") Then
            nombreBD = _connection.Database
        End If

        Return UCase(nombreBD)
    End Function

End Class
