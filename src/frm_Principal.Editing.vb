' Maintains supplier records on a form whose edit state lives in _editAction, _canModify and
' _trackChanges. AssignNextCode proposes a code from the highest stored one and steps it
' past codes that FindStoredCode still reports as taken. Field edits call ModoCambios to reveal
' the confirm/cancel frame, and the delete button sets C_ELIMINAR only on a "Profesional" licence.
' OnSaveClicked dispatches on _editAction, and cancelling rereads the modify restriction.
' BuscarEnGrid selects the first grid row matching one or two search texts.
Imports Utilidades
Imports ConfRegional


Partial Public Class frm_Principal
    Inherits Form

    Private Sub AssignNextCode()
        Dim strsql As String

        ' Configuration row 12 supplies a base value: a stored 20 gives 21, a NULL gives 501 (both
        ' IIf branches are evaluated, then 1 is added), and no row at all gives 500 without the
        ' increment.
        strsql = "SELECT VALORENTERO FROM Configuracion WHERE IDCONFIGURACION=12"
        Dim reader As DataTableReader = _database.ConsultaBD_DataTableReader(strsql)
        If reader.Read Then
            _lastRecordId = Long.Parse(IIf(IsDBNull(reader!VALORENTERO), 500, reader!VALORENTERO)) + 1
        Else
            _lastRecordId = 500
        End If

        'Obtener el código idoneo para el cliente
        strsql = "SELECT MAX(CODCLIENTE) as IDALBARANCABEZA FROM PROVEEDORES where 1=1 "
        ' The connection string is lower-cased and checked for either of two marker substrings;
        ' when one is present, only rows with TRATAMIENTO='PROPIO' count toward the maximum.
        If LCase(_connection.ConnectionString).Contains("valvatix") Or LCase(_connection.ConnectionString).Contains("ixlerex") Then
            strsql = "SELECT MAX(CODCLIENTE) as IDALBARANCABEZA FROM PROVEEDORES where TRATAMIENTO='PROPIO' "
        End If

        reader = _database.ConsultaBD_DataTableReader(strsql)

        If reader.Read Then
            ' A NULL maximum (empty table) is not numeric, so the box is cleared and then falls
            ' back to CAIRES below; a maximum of 57 proposes 58.
            If IsNumeric(reader!IDALBARANCABEZA) = False Then

                txtCodigo.Text = ""
            Else
                txtCodigo.Text = reader!IDALBARANCABEZA + 1

            End If
        Else
            txtCodigo.Text = CAIRES
        End If
        If txtCodigo.Text = "" Then
            txtCodigo.Text = CAIRES
        End If


        ' Comprobar si el código existe en la tabla, para así, incrementarlo;

        Dim existe As Long = FindStoredCode(txtCodigo.Text)

        ' When the lookup returns a match, the box takes the returned value; if that is still
        ' matched, the code counts upward from one past it until FindStoredCode returns 0, so
        ' the loop ends only on an unmatched code.
        If existe > 0 Then
            txtCodigo.Text = existe

            If FindStoredCode(txtCodigo.Text) > 0 Then
                Dim cod As Long = existe + 1
                txtCodigo.Text = cod

                While FindStoredCode(txtCodigo.Text) > 0

                    cod = cod + 1
                    txtCodigo.Text = cod

                End While
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns the CODCLIENTE value of the first row with this code and a TRATAMIENTO equal to
    ''' _lastRecordId, or 0 when no row matches; single quotes in the code are doubled before being
    ''' placed in the SQL text.
    ''' </summary>
    Private Function FindStoredCode(cod As String) As Long
        Dim reader As DataTableReader = _database.ConsultaBD_DataTableReader("SELECT CODCLIENTE FROM PROVEEDORES WHERE CODCLIENTE='" & Replace(cod, "'", "''") & "'AND TRATAMIENTO='" & _lastRecordId & "'")

        FindStoredCode = 0

        If reader.Read Then
            FindStoredCode = reader("CODCLIENTE")
        End If

        ' The reader is closed here, so callers get only the returned number.
        reader.Close()
    End Function

    ''' <summary>
    ''' Resets every input to its blank state: text fields to empty, numeric fields to 0, and the
    ''' photo to the blank resource.
    ''' </summary>
    Private Sub ClearFields()
        txtcodigo.Text = ""
        txtnombre.Text = ""
        txtDireccion.Text = ""
        txtCp.Text = ""
        txtTlfFijo.Text = ""
        txtFax.Text = ""
        txtContacto.Text = ""
        txtNIF.Text = ""
        txtPoblacion.Text = ""
        txtProvincia.Text = ""
        txtPais.Text = ""
        txtEmail.Text = ""
        txtFPago.Text = ""
        txtImpuesto.Text = 0
        txtRecEquiv.Text = 0
        txtPago.Text = ""
        txtVencimiento1.Text = 0
        txtVencimiento2.Text = 0
        txtVencimiento3.Text = 0
        txtBanco.Text = ""
        txtCuenta1.Text = ""
        txtCuenta2.Text = ""
        txtCuenta3.Text = ""
        txtCuenta4.Text = ""
        txtCuentaBancaria.Text = ""
        txtTransporte.Text = ""
        txtObservaciones.Text = ""
        txtURL.Text = ""
        cbDescuento.Text = 0

        ' Index 0 needs the combo to hold at least one item, or the assignment throws.
        cb_portes.SelectedIndex = 0
        lblEjemploColor.Visible = False
        picColor.BackColor = Color.Transparent
        picColor.Tag = ""
        lblEjemploColor.BackColor = picColor.BackColor
        picFoto.Image = My.Resources.BlancoJPG
        picFoto.Tag = ""

        lblPos.Text = 0
        txtObservaciones.Text = ""
        _currentLanguage = _currentTitle
    End Sub

    ''' <summary>
    ''' BackColor is set through late binding on sender, so every control in this list must expose
    ''' BackColor at run time.
    ''' </summary>
    Private Sub ApplyFocusColor(sender As Object, e As EventArgs) Handles txtcodigo.GotFocus, txtNIF.GotFocus, txtBanco.GotFocus, txtTlfFijo.GotFocus, txtCP.GotFocus, txtProvincia.GotFocus, txtPoblacion.GotFocus, txtDireccion.GotFocus, txtFax.GotFocus, txtnombre.GotFocus, lblPos.GotFocus, txtFPago.GotFocus, txtObservaciones.GotFocus, txtTransporte.GotFocus, txtCuenta4.GotFocus, txtCuenta3.GotFocus, txtCuenta2.GotFocus, txtCuenta1.GotFocus, txtVencimiento3.GotFocus, txtVencimiento2.GotFocus, txtVencimiento1.GotFocus, txtPago.GotFocus, cbDescuento.GotFocus, txtRecEquiv.GotFocus, txtImpuesto.GotFocus, txtContacto.GotFocus, txtURL.GotFocus, txtEmail.GotFocus, txtPais.GotFocus, txtCuentaBancaria.GotFocus
        sender.BackColor = _colorizer.ObtenerColor_Foco
    End Sub

    Private Sub ApplyTextBoxColor(sender As Object, e As EventArgs) Handles txtcodigo.LostFocus, txtNIF.LostFocus, txtBanco.LostFocus, txtTlfFijo.LostFocus, txtCP.LostFocus, txtProvincia.LostFocus, txtPoblacion.LostFocus, txtDireccion.LostFocus, txtFax.LostFocus, txtnombre.LostFocus, lblPos.LostFocus, txtFPago.LostFocus, txtObservaciones.LostFocus, txtTransporte.LostFocus, txtCuenta4.LostFocus, txtCuenta3.LostFocus, txtCuenta2.LostFocus, txtCuenta1.LostFocus, txtVencimiento3.LostFocus, txtVencimiento2.LostFocus, txtVencimiento1.LostFocus, txtPago.LostFocus, cbDescuento.LostFocus, txtRecEquiv.LostFocus, txtImpuesto.LostFocus, txtContacto.LostFocus, txtURL.LostFocus, txtEmail.LostFocus, txtPais.LostFocus, txtCuentaBancaria.LostFocus
        sender.BackColor = _colorizer.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' A field change enters change mode only when both _canModify and _trackChanges are True;
    ''' with either False, typing leaves the buttons hidden.
    ''' </summary>
    Private Sub OnFieldChanged(sender As Object, e As EventArgs) Handles txtcodigo.TextChanged, txtNIF.TextChanged, txtBanco.TextChanged, txtTlfFijo.TextChanged, txtCP.TextChanged, txtProvincia.TextChanged, txtPoblacion.TextChanged, txtDireccion.TextChanged, txtFax.TextChanged, txtnombre.TextChanged, lblPos.TextChanged, txtFPago.TextChanged, txtObservaciones.TextChanged, txtTransporte.TextChanged, txtCuenta4.TextChanged, txtCuenta3.TextChanged, txtCuenta2.TextChanged, txtCuenta1.TextChanged, txtVencimiento3.ValueChanged, txtVencimiento2.ValueChanged, txtVencimiento1.ValueChanged, txtPago.ValueChanged, cbDescuento.ValueChanged, txtRecEquiv.TextChanged, txtImpuesto.TextChanged, txtContacto.TextChanged, txtURL.TextChanged, txtEmail.TextChanged, txtPais.TextChanged, txtCuentaBancaria.TextChanged
        If _canModify = True Then
            If _trackChanges = True Then Call ModoCambios()
        End If
    End Sub

    ''' <summary>
    ''' ModoCambios hides the delete warning and lays the button frame over the position of
    ''' cmdAceptar/cmdPrimero; it sets C_MODIFICANDO only when no action is pending, so a C_LEER or
    ''' C_ELIMINAR already set is kept.
    ''' </summary>
    Public Sub ModoCambios()
        lblMensajeEliminar.Visible = False

        fm_boton.Top = cmdAceptar.Top
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True

        If _editAction = "" Then
            _editAction = C_MODIFICANDO
        End If
    End Sub

    ''' <summary>
    ''' Cancel redraws the current record and rereads the modify restriction for this form,
    ''' restoring _canModify after the edit.
    ''' </summary>
    Private Sub OnCancelClicked(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        RefreshDisplay()
        _canModify = _colorizer.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub RefreshDisplay()
        fm_boton.Visible = False
        MostrarEmpleado()
    End Sub

    ''' <summary>
    ''' Same gate as the TextChanged handler above.
    ''' </summary>
    Private Sub HandleEditModeChangeB(sender As Object, e As EventArgs)
        If _canModify = True Then
            If _trackChanges = True Then Call ModoCambios()
        End If
    End Sub

    Private Sub OnPortesChanged(sender As Object, e As EventArgs) Handles cb_portes.SelectedIndexChanged
        If _canModify = True Then
            If _trackChanges = True Then Call ModoCambios()
        End If
    End Sub

    Private Sub HandleEditModeChangeD(sender As Object, e As EventArgs)
        If _canModify = True Then
            If _trackChanges = True Then Call ModoCambios()
        End If
    End Sub

    Private Sub OnSaveClicked(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' For C_LEER and C_MODIFICANDO the save goes ahead only when the code lookup returns 0;
        ' any other value shows a message built from the name looked up for that value.
        Dim cambio As Long = FindStoredCode(txtcodigo.Text)
        Select Case _editAction
            Case C_LEER
                If cambio = 0 Then
                    If guardar_datos() Then
                        RefreshDisplay()
                        ' Only the C_LEER branch rereads the modify restriction after a successful
                        ' save.
                        _canModify = _colorizer.ObtenerRestriccionModificar(Me.Name)
                    End If
                Else
                    MsgBox("ERROR INTERNO: No se ha portar del estado... " & GetNameByAccount(Str(cambio)), MsgBoxStyle.Exclamation, "Proveedores")
                End If
            Case C_MODIFICANDO
                If cambio = 0 Then
                    If guardar_datos() Then RefreshDisplay()
                Else
                    MsgBox("ERROR INTERNO: No se ha portar del estado... " & GetNameByAccount(Str(cambio)), MsgBoxStyle.Exclamation, "Proveedores")
                End If
            ' Deletion calls DeleteRecord and redraws without the code lookup; when _editAction
            ' holds any value not listed here, clicking does nothing.
            Case C_ELIMINAR
                DeleteRecord()
                RefreshDisplay()
        End Select
    End Sub

    Private Sub CheckLicenseMode(sender As Object, e As EventArgs) Handles cmdEliminar.Click

        Dim Tratamiento As String = _licenseChecker.ObtenerTipoLic()
        ' Any licence type other than exactly "Profesional" opens the modal notice instead of
        ' entering delete mode.
        If Tratamiento <> "Profesional" Then
            Dim frmModCaducado As New Avisos.frmModCaducado(_connection, _disk, _processor, _resizer, _translationLanguage)
            frmModCaducado.ShowDialog()
        Else
            ' ModoCambios runs first because it hides lblMensajeEliminar and would otherwise leave
            ' C_MODIFICANDO; the two lines after it override both.
            ModoCambios()
            _editAction = C_ELIMINAR
            lblMensajeEliminar.Visible = True
        End If
    End Sub

    Public Function BuscarEnGrid(ByVal TextoABuscar As String,
                                 ByVal TextoABuscar2 As String,
                                 ByVal Columna As String,
                                 ByVal Columna2 As String,
                                 ByRef grid As DataGridView) As Boolean
        Dim res As Boolean = False

        ' An empty search text or an empty grid returns True without changing the selection.
        If TextoABuscar = String.Empty Then
            Return True
        End If

        If grid.RowCount = 0 Then
            Return True
        End If

        grid.ClearSelection()

        ' With no column given, every cell is compared for exact equality with the search text and
        ' the first row that contains a matching cell is selected.
        If Columna = String.Empty Then
            Dim rows = From row In grid.Rows.Cast(Of DataGridViewRow)() From cell In row.Cells.Cast(Of DataGridViewCell)() Where cell.Value = TextoABuscar Select row
            If rows.Any Then
                grid.Rows(rows.FirstOrDefault().Index).Selected = True
                res = True
            End If
        Else
            Dim rows As IEnumerable(Of DataGridViewRow)
            If Columna2 = String.Empty Then
                ' Like with surrounding * matches substrings, so "ana" finds "Mariana"; characters
                ' such as ?, # or [ in the search text act as pattern symbols.
                rows = From row In grid.Rows.Cast(Of DataGridViewRow)() Where CStr(row.Cells(Columna).Value) Like "*" & TextoABuscar & "*" Select row
            Else
                ' With a second column, both columns must contain their own search text for a row
                ' to qualify.
                rows = From row In grid.Rows.Cast(Of DataGridViewRow)() Where CStr(row.Cells(Columna).Value) Like "*" & TextoABuscar & "*" And CStr(row.Cells(Columna2).Value) Like "*" & TextoABuscar2 & "*" Select row
            End If

            If rows.Any Then
                grid.ClearSelection()
                grid.CurrentCell = grid_Proveedores.Rows(rows.FirstOrDefault().Index).Cells("CODCLIENTE")
                grid.Refresh()
                Return True
            End If
        End If

        ' Reached when the column search finds no row, returning False, or after the all-cells
        ' search, returning whether a row was selected.
        Return res
    End Function

    ''' <summary>
    ''' Columns of PROVEEDORES and the boxes that show them.
    ''' </summary>
    Private Function CamposProveedor() As Dictionary(Of String, Control)
        Return New Dictionary(Of String, Control) From {
            {"Proveedor", txtnombre}, {"Direccion", txtDireccion}, {"CP", txtCP}, {"Telefono", txtTlfFijo}, {"Fax", txtFax},
            {"Contacto", txtContacto}, {"NIF", txtNIF}, {"Poblacion", txtPoblacion}, {"Provincia", txtProvincia}, {"Pais", txtPais},
            {"Email", txtEmail}, {"FormaPago", txtFPago}, {"Impuesto", txtImpuesto}, {"RecargoEquivalencia", txtRecEquiv},
            {"DiasPago", txtPago}, {"Vencimiento1", txtVencimiento1}, {"Vencimiento2", txtVencimiento2}, {"Vencimiento3", txtVencimiento3},
            {"Banco", txtBanco}, {"Cuenta1", txtCuenta1}, {"Cuenta2", txtCuenta2}, {"Cuenta3", txtCuenta3}, {"Cuenta4", txtCuenta4},
            {"CuentaBancaria", txtCuentaBancaria}, {"Transporte", txtTransporte}, {"Observaciones", txtObservaciones},
            {"URL", txtURL}, {"Descuento", cbDescuento}, {"Portes", cb_portes}}
    End Function

    ''' <summary>
    ''' Shows the supplier of the grid's current row, or blank fields when there is none. The
    ''' change gate stays closed while the boxes are filled and opens afterwards.
    ''' </summary>
    Public Sub MostrarEmpleado()
        _trackChanges = False
        ClearFields()
        _editAction = ""

        If grid_Proveedores.CurrentRow IsNot Nothing Then
            Dim reader As DataTableReader = _database.ConsultaBD_DataTableReader("SELECT * FROM PROVEEDORES WHERE CODCLIENTE=?", grid_Proveedores.CurrentRow.Cells("CODCLIENTE").Value)
            If reader.Read Then
                txtcodigo.Text = reader!CODCLIENTE.ToString()
                For Each campo As KeyValuePair(Of String, Control) In CamposProveedor()
                    campo.Value.Text = reader(campo.Key).ToString()
                Next

                picFoto.Tag = reader!Foto.ToString()
                If IO.File.Exists(picFoto.Tag) Then picFoto.Load(picFoto.Tag)
                picColor.Tag = reader!Color.ToString()
                If picColor.Tag <> "" Then
                    picColor.BackColor = Color.FromArgb(CInt(picColor.Tag))
                    lblEjemploColor.BackColor = picColor.BackColor
                    lblEjemploColor.Visible = True
                End If
            End If
        End If

        _trackChanges = True
    End Sub

    ''' <summary>
    ''' Writes the displayed supplier to PROVEEDORES: an UPDATE when its code is stored, else an
    ''' INSERT. False when ValidateInput refuses it.
    ''' </summary>
    Private Function guardar_datos() As Boolean
        If Not ValidateInput() Then Return False

        Dim campos As Dictionary(Of String, Control) = CamposProveedor()
        Dim columnas As New List(Of String)(campos.Keys)
        Dim valores As New List(Of Object)
        For Each campo As Control In campos.Values
            valores.Add(campo.Text)
        Next
        columnas.AddRange({"Foto", "Color"})
        valores.AddRange({picFoto.Tag, picColor.Tag, txtcodigo.Text})

        If _database.ConsultaBD_DataTableReader("SELECT CODCLIENTE FROM PROVEEDORES WHERE CODCLIENTE=?", txtcodigo.Text).Read Then
            _database.ConsultaBD_DataTable("UPDATE PROVEEDORES SET " & Join(columnas.ConvertAll(Function(c) c & "=?").ToArray(), ", ") & " WHERE CODCLIENTE=?", valores.ToArray())
        Else
            _database.ConsultaBD_DataTable("INSERT INTO PROVEEDORES (" & Join(columnas.ToArray(), ", ") & ", CODCLIENTE) VALUES (" & Join(valores.ConvertAll(Function(v) "?").ToArray(), ", ") & ")", valores.ToArray())
        End If
        Return True
    End Function

    ''' <summary>
    ''' A click on the photo box opens the photo selection.
    ''' </summary>
    Private Sub OnPhotoClicked(sender As Object, e As EventArgs) Handles picFoto.Click
        SelectPhoto()
    End Sub
End Class
