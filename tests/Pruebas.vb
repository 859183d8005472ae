' Tests of the supplier window, run under mono by their own Main (the tests' folder is the program's
' folder, so Recursos\BD.mdb is created there from BD.sql for each test).
Imports System.Reflection
Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces
Imports NUnit.Framework.Internal
Imports Proveedores

''' <summary>
''' Each test works on a database built afresh and closes, through AlAbrirse, any modal window the
''' form opens, so no test waits on a dialog; handlers are reached by reflection and not by real
''' input.
''' </summary>
<TestFixture>
Public Class Pruebas

    ''' <summary>
    ''' The window under test. TearDown disposes only the one held here, so a test that replaces it
    ''' must dispose the previous one itself.
    ''' </summary>
    Private _form As frm_Principal
    ''' <summary>
    ''' Type names of the modal windows caught by AlAbrirse, in the order they opened. SetUp empties
    ''' it, so each test counts only its own.
    ''' </summary>
    Private _avisos As New List(Of String)

    Public Shared Function Main() As Integer
        ' With a ThreadException handler attached, an exception in a window's event handler is
        ' printed instead of raising the Windows Forms error dialog, which would stop an
        ' unattended run.
        AddHandler Application.ThreadException, Sub(s, e) Console.Error.WriteLine("Error en la ventana: " & e.Exception.Message)
        Dim runner As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        runner.Load(GetType(Pruebas).Assembly, New Dictionary(Of String, Object))
        Dim result As ITestResult = runner.Run(TestListener.NULL, TestFilter.Empty)
        Informar(result)
        Console.WriteLine("Pasadas: {0}  Fallidas: {1}", result.PassCount, result.FailCount)
        ' The exit code is 0 only when no test failed, so a script running the tests under mono
        ' can check it.
        Return If(result.FailCount = 0, 0, 1)
    End Function

    Private Shared Sub Informar(result As ITestResult)
        ' Only leaves, which are the tests themselves, are printed: the suites above them carry
        ' their children's failures and would print each one again. Any status but Passed counts,
        ' so skipped tests are listed too.
        If Not result.HasChildren Then
            If result.ResultState.Status <> TestStatus.Passed Then Console.WriteLine("FALLA {0}: {1}{2}", result.FullName, result.Message, result.StackTrace)
        End If
        For Each hijo As ITestResult In result.Children
            Informar(hijo)
        Next
    End Sub

    <SetUp>
    Public Sub Preparar()
        ' With the file gone, the next connection opened rebuilds the database, so rows from one
        ' test never reach another.
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Recursos", "BD.mdb"))
        _avisos.Clear()
    End Sub

    <TearDown>
    Public Sub Cerrar()
        If _form IsNot Nothing Then _form.Dispose()
        _form = Nothing
    End Sub

    ''' <summary>
    ''' Each call opens its own ConexionBD on the test database. The ? marks take valores in order,
    ''' and statements that return no rows give an empty table.
    ''' </summary>
    Private Function Sql(texto As String, ParamArray valores() As Object) As DataTable
        Return Utilidades.ConexionBD.AbrirConexion().ConsultaBD_DataTable(texto, valores)
    End Function

    ''' <summary>
    ''' The window is built but not shown. The tests rely on translation, scaling and colours being
    ''' applied by then, while the licence notice comes only when the window is shown.
    ''' </summary>
    Private Function Abrir() As frm_Principal
        _form = New frm_Principal()
        Return _form
    End Function

    ''' <summary>
    ''' Finds an instance method, private or public, by name. A name with no such method makes
    ''' GetMethod return Nothing and the call fail, and an exception inside the method reaches the
    ''' test wrapped in TargetInvocationException.
    ''' </summary>
    Private Function Llamar(nombre As String, ParamArray args() As Object) As Object
        Return GetType(frm_Principal).GetMethod(nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(_form, args)
    End Function

    Private Sub Poner(nombre As String, valor As Object)
        GetType(frm_Principal).GetField(nombre, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(_form, valor)
    End Sub

    ''' <summary>
    ''' Raises the button's Click, as a click does; PerformClick does nothing while a notice is open.
    ''' </summary>
    Private Sub Pulsar(nombre As String)
        ' Invoke dispatches virtually, so the OnClick of the control's own class runs,
        ' BotonAyuda's included.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Caja(nombre), {EventArgs.Empty})
    End Sub

    Private Function Caja(nombre As String, Optional padre As Control = Nothing) As Control
        ' Searches the whole tree under padre, or under the window when padre is Nothing, and
        ' takes the first control of that name. A name that is not found throws
        ' IndexOutOfRangeException.
        Return If(padre, _form).Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>
    ''' The next modal window that opens is noted by its type and handed to accion (which closes it).
    ''' </summary>
    Private Sub AlAbrirse(accion As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread, so it fires only while a message loop
        ' runs: inside the modal window's own ShowDialog, or during Application.DoEvents.
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       ' Application.OpenForms also holds the window under test,
                                       ' which is not modal, so only the notice or dialog matches.
                                       If f.Modal Then
                                           ' The timer stops before accion runs, so one call
                                           ' handles exactly one window; a test that expects two
                                           ' windows arms it twice.
                                           reloj.Stop()
                                           _avisos.Add(f.GetType().Name)
                                           accion(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        reloj.Start()
    End Sub

    ''' <summary>
    ''' Shows the window: the licence check opens its notice, and accion runs on the window behind it
    ''' before the notice is closed, which closes the window. A failure in accion fails the test.
    ''' </summary>
    Private Sub DetrasDelAviso(accion As Action)
        Dim fallo As Exception = Nothing
        AlAbrirse(Sub(f)
                      ' An exception thrown here would leave through the timer's tick and reach
                      ' the ThreadException handler in Main rather than the test. It is kept
                      ' instead and rethrown once Show has returned.
                      Try
                          accion()
                      Catch ex As Exception
                          fallo = ex
                      End Try
                      ' The notice is closed even when accion failed, so its modal loop ends and
                      ' Show can return.
                      f.Close()
                  End Sub)
        _form.Show()
        Application.DoEvents()
        If fallo IsNot Nothing Then Throw fallo
    End Sub

    ''' <summary>
    ''' Inserts a supplier straight into the table. A borrado of 0 is a live supplier; 1 is a
    ''' deleted one, which only Recuperar lists.
    ''' </summary>
    Private Sub Guardar(codigo As Long, nombre As String, Optional borrado As Integer = 0)
        Sql("INSERT INTO PROVEEDORES (CODCLIENTE, Proveedor, Borrado) VALUES (?, ?, ?)", codigo, nombre, borrado)
    End Sub

    Private Sub MostrarEnGrid()
        ' Fills the window's grid with the live suppliers in code order, so the row index follows
        ' the code: codes 1, 2 and 3 sit in rows 0, 1 and 2.
        CType(Caja("grid_Proveedores"), DataGridView).DataSource = Sql("SELECT CODCLIENTE AS codigo, Proveedor AS Nombre, CODCLIENTE FROM PROVEEDORES WHERE Borrado=0 ORDER BY CODCLIENTE")
    End Sub

    ''' <summary>
    ''' The proposed code is the largest plus one, not the row count plus one. It is 1 on an empty
    ''' table, and 58 with one row of code 57.
    ''' </summary>
    <Test>
    Public Sub ElCodigoPropuestoSigueAlMayor()
        Abrir()
        Llamar("AssignNextCode")
        Assert.AreEqual("1", Caja("txtcodigo").Text)
        Guardar(57, "Ana")
        Llamar("AssignNextCode")
        Assert.AreEqual("58", Caja("txtcodigo").Text)
    End Sub

    <Test>
    Public Sub EditaGuardaYCancelaConLosBotones()
        Guardar(4, "Ana")
        Abrir()
        ' This runs behind the notice because a control reports Visible as True only while its
        ' window is shown.
        DetrasDelAviso(Sub()
                           MostrarEnGrid()
                           Llamar("MostrarEmpleado")
                           ' fm_boton stays hidden until the name is edited. Aceptar then writes
                           ' the row, and Cancelar hides fm_boton and puts back the saved name.
                           Assert.IsFalse(Caja("fm_boton").Visible)
                           Caja("txtnombre").Text = "Ana María"
                           Assert.IsTrue(Caja("fm_boton").Visible)
                           Pulsar("cmdAceptar")
                           Assert.AreEqual("Ana María", Sql("SELECT Proveedor FROM PROVEEDORES WHERE CODCLIENTE=4").Rows(0)(0))
                           Caja("txtnombre").Text = "Rosa"
                           Pulsar("cmdCancelar")
                           Assert.IsFalse(Caja("fm_boton").Visible)
                           Assert.AreEqual("Ana María", Caja("txtnombre").Text)
                       End Sub)
    End Sub

    <Test>
    Public Sub ElContadorDePosicionSubeYBaja()
        Abrir()
        ' With no suppliers at all the counter still moves. Two clicks of bt_botonSig give 2 and
        ' show bt_botonAnt, which stays visible at 1 and hides again at 0.
        DetrasDelAviso(Sub()
                           Pulsar("bt_botonSig")
                           Pulsar("bt_botonSig")
                           Assert.AreEqual("2", Caja("lblPos").Text)
                           Assert.IsTrue(Caja("bt_botonAnt").Visible)
                           Pulsar("bt_botonAnt")
                           Assert.IsTrue(Caja("bt_botonAnt").Visible)
                           Pulsar("bt_botonAnt")
                           Assert.AreEqual("0", Caja("lblPos").Text)
                           Assert.IsFalse(Caja("bt_botonAnt").Visible)
                       End Sub)
    End Sub

    <Test>
    Public Sub LaVentanaEsUnicaHastaQueSeCierra()
        ' Instance gives the same window until OnExitClicked, then a new one. The first is
        ' disposed here because _form is overwritten, and TearDown sees only the second.
        Dim conexion = Utilidades.ConexionBD.AbrirConexion()._conexion, tamaño As New Utilidades.Redimensionar(conexion, "", "")
        _form = frm_Principal.Instance(conexion, "", "", tamaño, "ESP")
        Assert.AreSame(_form, frm_Principal.Instance(conexion, "", "", tamaño, "ESP"))
        Llamar("OnExitClicked", _form, EventArgs.Empty)
        Dim otra As frm_Principal = frm_Principal.Instance(conexion, "", "", tamaño, "ESP")
        Assert.AreNotSame(_form, otra)
        _form.Dispose()
        _form = otra
        Llamar("OnExitClicked", _form, EventArgs.Empty)
    End Sub

    <Test>
    Public Sub AlAbrirCadaLetraSeEscalaUnaVez()
        Abrir()
        ' Both fonts must differ from 8.25, the default Windows Forms font size, and equal each
        ' other; this is how the test checks that scaling at opening touched each font once.
        Assert.AreNotEqual(8.25F, Caja("Label10").Font.Size)
        Assert.AreEqual(Caja("Label10").Font.Size, Caja("Label24").Font.Size)
    End Sub

    <Test>
    Public Sub ElNombreDeLaBDEsElDelFichero()
        Abrir()
        ' The name is the file name of the connection's Data Source without its extension: BD for
        ' Recursos\BD.mdb.
        Assert.AreEqual("BD", _form.obtenerNombreBD())
    End Sub

    <Test>
    Public Sub ElNumeroDeObservacionSigueAlMayor()
        Abrir()
        Assert.AreEqual(0, _form.ObtenerNumObservacion("4"))
        ' Worked case: supplier 4 has numbers 1 and 3, and supplier 5 has 9. The next number for 4
        ' is 3 + 1 = 4, not 9 + 1 and not the count 2 + 1. With no rows it is 0.
        Sql("INSERT INTO ObservProveedores (CodProveedor, NumObservacion) VALUES (4, 1), (4, 3), (5, 9)")
        Assert.AreEqual(4, _form.ObtenerNumObservacion("4"))
    End Sub

    <Test>
    Public Sub GuardaUnProveedorNuevoYSusCambios()
        Abrir()
        Caja("txtcodigo").Text = "7"
        Caja("txtnombre").Text = "Ferretería Sol"
        Caja("txtPoblacion").Text = "Lugo"
        Assert.IsTrue(Llamar("guardar_datos"))
        ' A second save with the same code updates rather than adds: one row remains, with the new
        ' name and the town from the first save.
        Caja("txtnombre").Text = "Ferretería Luna"
        Assert.IsTrue(Llamar("guardar_datos"))
        Dim filas As DataTable = Sql("SELECT Proveedor, Poblacion FROM PROVEEDORES WHERE CODCLIENTE=7")
        Assert.AreEqual(1, filas.Rows.Count)
        Assert.AreEqual("Ferretería Luna", filas.Rows(0)("Proveedor"))
        Assert.AreEqual("Lugo", filas.Rows(0)("Poblacion"))
    End Sub

    <Test>
    Public Sub RechazaUnCodigoOUnNombreVacios()
        Abrir()
        Caja("txtnombre").Text = "Ana"
        ' AlAbrirse is armed before each save because it closes one window only. An empty code,
        ' and then a name of a single space, each give one notice and store nothing.
        AlAbrirse(Sub(f) f.Close())
        Assert.IsFalse(Llamar("guardar_datos"))
        Caja("txtcodigo").Text = "3"
        Caja("txtnombre").Text = " "
        AlAbrirse(Sub(f) f.Close())
        Assert.IsFalse(Llamar("guardar_datos"))
        Assert.AreEqual(2, _avisos.Count)
        Assert.AreEqual(0, Sql("SELECT * FROM PROVEEDORES").Rows.Count)
    End Sub

    <Test>
    Public Sub MuestraElProveedorDeLaFilaActual()
        Guardar(4, "Ana")
        Sql("UPDATE PROVEEDORES SET Email='ana@correo.es', Color=? WHERE CODCLIENTE=4", Color.Red.ToArgb().ToString())
        Abrir()
        MostrarEnGrid()
        Llamar("MostrarEmpleado")
        Assert.AreEqual("4", Caja("txtcodigo").Text)
        Assert.AreEqual("Ana", Caja("txtnombre").Text)
        Assert.AreEqual("ana@correo.es", Caja("txtEmail").Text)
        ' Colours are compared by ToArgb because a named colour such as Color.Red is not Equal to
        ' the same value built from an integer.
        Assert.AreEqual(Color.Red.ToArgb(), Caja("picColor").BackColor.ToArgb())
    End Sub

    <Test>
    Public Sub LeeDiscoYProcesadorDelEquipoDeMayorCodigo()
        ' Of two rows, the one with the larger Codigo gives the values. The "x" start values show
        ' that both ByRef arguments are overwritten.
        Sql("INSERT INTO Equipos (Codigo, DiscoDuro, Procesador) VALUES (1, 'D1', 'P1'), (2, 'D2', 'P2')")
        Abrir()
        Dim disco As String = "x", procesador As String = "x"
        _form.ObtenerDisco_Procesador(disco, procesador)
        Assert.AreEqual("D2", disco)
        Assert.AreEqual("P2", procesador)
    End Sub

    <Test>
    Public Sub FiltranLasTeclas()
        Abrir()
        Dim tecla As New KeyPressEventArgs("a"c)
        ' A refused key comes back as ChrW(0). The fax box takes no letters, and the tax box takes
        ' a comma only while it holds no separator yet.
        Llamar("OnFaxKeyPress", Caja("txtFax"), tecla)
        Assert.AreEqual(ChrW(0), tecla.KeyChar)
        Caja("txtImpuesto").Text = "21"
        tecla = New KeyPressEventArgs(","c)
        Llamar("OnTaxKeyPress", Caja("txtImpuesto"), tecla)
        Assert.AreEqual(","c, tecla.KeyChar)
        Caja("txtImpuesto").Text = "21,5"
        tecla = New KeyPressEventArgs(","c)
        Llamar("OnTaxKeyPress", Caja("txtImpuesto"), tecla)
        Assert.AreEqual(ChrW(0), tecla.KeyChar)
    End Sub

    <Test>
    Public Sub AlRedimensionarEscalaLosControles()
        Abrir()
        Dim codigo As Control = Caja("txtcodigo")
        Dim antes As Rectangle = codigo.Bounds
        ' RememberFormSize is called before the change and OnFormResizeEnd after it. Doubling the
        ' window doubles the code box's left edge and width, within 2 pixels for rounding.
        Llamar("RememberFormSize", _form, EventArgs.Empty)
        _form.Size = New Size(_form.Width * 2, _form.Height * 2)
        Llamar("OnFormResizeEnd", _form, EventArgs.Empty)
        Assert.AreEqual(antes.Left * 2, codigo.Left, 2)
        Assert.AreEqual(antes.Width * 2, codigo.Width, 2)
    End Sub

    <Test>
    Public Sub LosTemasVuelvenAlPrimero()
        Abrir()
        Dim primero As Color = Caja("frHijo").BackColor
        ' Colorear has three themes, so one click gives frHijo another background and the third
        ' click brings the first one back.
        Llamar("OnZoom2Click", _form, EventArgs.Empty)
        Assert.AreNotEqual(primero, Caja("frHijo").BackColor)
        Llamar("OnZoom2Click", _form, EventArgs.Empty)
        Llamar("OnZoom2Click", _form, EventArgs.Empty)
        Assert.AreEqual(primero, Caja("frHijo").BackColor)
    End Sub

    <Test>
    Public Sub TraduceLoQueTieneTraduccion()
        ' Only text with a row in Traducciones changes: Nuevo becomes New, while Buscar, which has
        ' none, stays.
        Sql("INSERT INTO Traducciones (Texto, Traduccion) VALUES ('Nuevo', 'New')")
        Abrir()
        Assert.AreEqual("New", Caja("cmdNuevo").Text)
        Assert.AreEqual("Buscar", Caja("cmdBuscar").Text)
    End Sub

    <Test>
    Public Sub LaLicenciaCaducadaAvisaYCierra()
        Abrir()
        ' Utilidades1 reports every licence as expired, so showing the window opens
        ' frmModCaducado, and once that notice is closed the window is no longer visible.
        AlAbrirse(Sub(f) f.Close())
        _form.Show()
        Application.DoEvents()
        Assert.AreEqual({"frmModCaducado"}, _avisos)
        Assert.IsFalse(_form.Visible)
    End Sub

    <Test>
    Public Sub AlAnadirAvisaDelLimite()
        Abrir()
        ' A new Utilidades1 reports the item limit as reached, so adding opens frmAvisoLimite and
        ' leaves the typed name in its box.
        Poner("_licenseChecker", New Utilidades.Utilidades1(Nothing, "", "", "", ""))
        Caja("txtnombre").Text = "Ana"
        AlAbrirse(Sub(f) f.Close())
        Llamar("OnAddClicked", _form, EventArgs.Empty)
        Assert.AreEqual({"frmAvisoLimite"}, _avisos)
        Assert.AreEqual("Ana", Caja("txtnombre").Text)
    End Sub

    <Test>
    Public Sub BuscaYSeColocaEnElProveedor()
        Guardar(1, "Ana")
        Guardar(2, "Mariana")
        Guardar(3, "Luis")
        Abrir()
        MostrarEnGrid()
        AlAbrirse(Sub(f) f.Close())
        ' Closing the search without choosing returns "PROVEEDORES".
        Assert.AreEqual("PROVEEDORES", New Buscar.Proveedores().Buscar(Utilidades.ConexionBD.AbrirConexion()._conexion))
        AlAbrirse(Sub(f)
                      ' The filter leaves one matching supplier, code 2, as the current row, so
                      ' Aceptar picks it without a click. The window then moves its grid to row 1
                      ' and shows that name.
                      Caja("txtBuscar", f).Text = "Mari"
                      CType(Caja("cmdAceptar", f), Button).PerformClick()
                  End Sub)
        Llamar("OnSearchClick", _form, EventArgs.Empty)
        Assert.AreEqual(1, CType(Caja("grid_Proveedores"), DataGridView).CurrentRow.Index)
        Assert.AreEqual("Mariana", Caja("txtnombre").Text)
    End Sub

    <Test>
    Public Sub RecuperaUnProveedorBorrado()
        ' The supplier is marked deleted. Recuperar lists it, and accepting it clears Borrado, so
        ' Buscar, which lists only Borrado 0, then finds it.
        Guardar(5, "Ana", 1)
        Dim conexion = Utilidades.ConexionBD.AbrirConexion()._conexion
        ' PerformClick works here because the button is on the modal window itself.
        AlAbrirse(Sub(f) CType(Caja("cmdAceptar", f), Button).PerformClick())
        Assert.AreEqual("5||Ana", New Recuperar.Proveedores().Recuperar(conexion))
        AlAbrirse(Sub(f) CType(Caja("cmdAceptar", f), Button).PerformClick())
        Assert.AreEqual("5||Ana", New Buscar.Proveedores().Buscar(conexion))
    End Sub

End Class
