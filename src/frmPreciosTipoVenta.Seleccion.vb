Imports PanelTactil2017
Imports Lista_Precios.C_FuncionesGenerales
Imports Lista_Precios.UtilidadCadenas
Imports Lista_Precios.frmPrecioSalones
Partial Public Class frmPreciosTipoVenta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A tile with no value returns to the price view through mostrarPrecios. A family tile shows
    ''' its name in lblFamilia and loads that family's products through cargarproductosprimer with
    ''' the family code.
    ''' </summary>
    Private Sub objpanel_Familia_ClickBoton(objetoP As Object, objetoT As Object)
        Dim objeto As ObjetoPanel = objetoT
        Dim cod As String
        If objeto.Valor Is Nothing Then
            cod = 0
            mostrarPrecios()
        Else
            Dim obj As FamiliaObj = objeto.Valor
            cod = obj.codigo
            lblFamilia.Text = obj.nombre
            lblFamilia.Visible = True
            cargarproductosprimer(cod)
        End If
    End Sub

    ''' <summary>
    ''' Sets a row filter on _oBind for one of three fields and returns how many rows stay visible.
    ''' It returns 0 when there is no data source or when applying the filter throws. An unknown
    ''' field, or an empty value ("0" for the barcode), leaves filtro empty, which clears the filter
    ''' and shows every row. The field name is compared in upper case, so "nombre" from the name box
    ''' matches NOMBRE.
    ''' </summary>
    Public Function Filtrar_DataGridView(campo As String, valor As String) As Integer
        If _oBind.DataSource Is Nothing Then
            Return 0
        End If
        Try
            ' A quote in the text is doubled, as the filter expression writes it.
            valor = Replace(valor, "'", "''")
            Dim filtro As String = String.Empty
            Select Case UCase(campo)
                Case "CODIGOBARRA"
                    If valor <> "0" Then
                        filtro = "CODIGOBARRA='" + valor + "'"
                    End If
                Case "NOMBRE"
                    If valor <> "" Then
                        ' The % on both sides matches the text anywhere in Descripcion, so "pan"
                        ' keeps "empanada".
                        filtro = "Descripcion LIKE '%" + valor + "%'"
                    End If
                Case "NUMERO"
                    If valor <> "" Then
                        ' Codigo is converted to text so that a partial number matches anywhere in
                        ' it: typing 12 keeps codes 12, 120 and 312.
                        filtro = "Convert(Codigo, 'System.String') LIKE '%" + valor + "%'"
                    End If
            End Select

            ' el filtro de la vista
            _oBind.Filter = filtro
            Me.gridProductos.DataSource = _oBind.DataSource
            Return _oBind.Count
        Catch ex As Exception

            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Records the focused box in cajaActiva and selects its text, so the first typed key replaces
    ''' the contents. txtDescuento_GotFocus also runs for txtDescuento and sets the same colour.
    ''' </summary>
    Private Sub ct_buscar_c_GotFocus(sender As Object, e As EventArgs) Handles txtDescuento.GotFocus, ct_buscar_n.GotFocus, ct_buscar_c.GotFocus
        cajaActiva = sender
        sender.BackColor = clr.ObtenerColor_Foco()
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' The code search runs only when Enter is pressed, while the name search below filters on
    ''' every change of text.
    ''' </summary>
    Private Sub ct_buscar_c_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ct_buscar_c.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then

            Filtrar_DataGridView("NUMERO", ct_buscar_c.Text)

        End If

    End Sub

    Private Sub ct_buscar_n_LostFocus(sender As Object, e As EventArgs) Handles txtDescuento.LostFocus, ct_buscar_n.LostFocus, ct_buscar_c.LostFocus
        sender.BackColor = clr.ObtenercolorTextBox()
    End Sub

    Private Sub ct_buscar_n_TextChanged(sender As Object, e As EventArgs) Handles ct_buscar_n.TextChanged
        Filtrar_DataGridView("nombre", ct_buscar_n.Text)
    End Sub

    ''' <summary>
    ''' Clicks on the header row (RowIndex -1) are ignored. A salon must be picked first with a
    ''' salon button, which sets salon_actual. A product may be added once for each salon. Focus
    ''' then moves to the discount box, so what is typed there goes to the new row through
    ''' txtDescuento_TextChanged.
    ''' </summary>
    Private Sub gridProductos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProductos.CellClick
        If (e.RowIndex > -1) Then
            If salon_actual <> "" Then
                If Not estaEnGrid(e.RowIndex) Then
                    agregarProductoASeleccionados(e.RowIndex)
                    frPrecioNuevo.Visible = True
                    frGuardar.Visible = True
                    cmdSalirAlta.Visible = False
                    txtDescuento.Focus()
                Else
                    MsgBox("Ya esta dado de alta ese producto en el salon.", MsgBoxStyle.Critical, "Aviso")
                End If
            Else
                MsgBox("Seleccione primero un salon por favor.", MsgBoxStyle.Critical, "Aviso")
            End If
        End If
    End Sub

    Public Function EstaEnPromoTipo2(cod As String) As Boolean
        Dim estado As Boolean = False
        Dim SSQL As String
        Dim dr As DataTableReader = C_FuncionesGenerales.ConsultaBD_DataTableReader(SSQL)
        If dr.Read Then
            If dr.Item("") > 0 Then
                estado = True
            End If
        End If
        Return estado
    End Function

    ''' <summary>
    ''' Scans gridSeleccionados and stops at the first row with the same codigo and salon. For
    ''' example, product 5 for salon L against a selected row (5, P) is not found, so the product
    ''' can still be added for salon L.
    ''' </summary>
    Private Function estaEnGrid(filaProductos As Integer) As Boolean
        Dim estado As Boolean = False


        Dim i As Integer = 0
        While Not estado And i < Me.gridSeleccionados.Rows.Count
            If Me.gridProductos.Rows(filaProductos).Cells("codigo").Value = Me.gridSeleccionados.Rows(i).Cells("codigo").Value And salon_actual = Me.gridSeleccionados.Rows(i).Cells("salon").Value Then
                estado = True
            Else
                i = i + 1
            End If
        End While

        Return estado
    End Function

    ''' <summary>
    ''' Cells are copied by position for every column of gridProductos, so gridSeleccionados needs
    ''' at least that many columns, in the same order. The added row is always the last one, which
    ''' is why every write uses RowCount - 1. The source row is then highlighted in the product
    ''' grid.
    ''' </summary>
    Private Sub agregarProductoASeleccionados(filaProductos As Integer)
        Dim fila = Me.gridSeleccionados.Rows.Add()
        For i = 0 To Me.gridProductos.ColumnCount - 1
            Me.gridSeleccionados.Rows(Me.gridSeleccionados.RowCount - 1).Cells(i).Value = Me.gridProductos.Rows(filaProductos).Cells(i).Value

        Next

        If txtDescuento.Text.Length > 0 Then
            Me.gridSeleccionados.Rows(Me.gridSeleccionados.RowCount - 1).Cells("descuento").Value = txtDescuento.Text
        Else
            Me.gridSeleccionados.Rows(Me.gridSeleccionados.RowCount - 1).Cells("descuento").Value = ""
        End If
        Me.gridSeleccionados.Rows(Me.gridSeleccionados.RowCount - 1).Cells("salon").Value = salon_actual
        Me.gridSeleccionados.Rows(Me.gridSeleccionados.RowCount - 1).Cells("Nomsalon").Value = lblSalon.Text
        Me.gridProductos.Rows(filaProductos).DefaultCellStyle.BackColor = clr.ObtenerColor_Resalto()


    End Sub

    ''' <summary>
    ''' Returns "General" for a code of 0 or less, for a code with no matching salon, and for a null
    ''' name.
    ''' </summary>
    Public Function ObtenerNomSalonPedido(codigo As Long) As String

        Dim nombre As String = "General"
        If codigo > 0 Then
            Dim SSQL = "select nombre from mitetro.salon where codigo=" + CStr(codigo)
            Dim dr As DataTableReader = C_FuncionesGenerales.ConsultaBD_DataTableReader(SSQL)
            If dr.Read Then
                nombre = IIf(IsDBNull(dr("nombre")), "General", dr("nombre"))
            End If
            dr.Close()
        End If
        Return nombre

    End Function

    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click
        ' Looks for a help image in the imagenes folder, named after the lower-cased title with
        ' "Ã±" replaced. It is opened with the default program only if the file exists.
        If System.IO.File.Exists(Application.StartupPath + "\imagenes\" + LCase(Replace(lblTitulo.Text, "Ã±", "ñ")) + ".jpg") Then
            System.Diagnostics.Process.Start(Application.StartupPath + "\imagenes\" + LCase(Replace(lblTitulo.Text, "Ã±", "ñ")) + ".jpg")

        End If


    End Sub

    Private Sub cmdSalirAlta_Click(sender As Object, e As EventArgs) Handles cmdSalirAlta.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the save panel without writing anything; the selected rows stay in gridSeleccionados.
    ''' </summary>
    Private Sub cmdCancelarDescuento_Click(sender As Object, e As EventArgs) Handles cmdCancelarDescuento.Click
        Me.frGuardar.Visible = False
        Me.cmdSalirAlta.Visible = True
    End Sub

    ''' <summary>
    ''' Saves the selection, then hides the save panel and shows the exit button again.
    ''' </summary>
    Private Sub cmdAceptarDescuento_Click(sender As Object, e As EventArgs) Handles cmdAceptarDescuento.Click
        Dim sigue As Boolean = True
        If sigue = True Then
            GuardarPromo()
            frGuardar.Visible = False
            cmdSalirAlta.Visible = True
        Else
            MsgBox("Registro no valido", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' For each selected row, deletes any tiposventaprecios record with the same product number and
    ''' salon name, then inserts a new one. Saving the same product and salon twice therefore
    ''' replaces the record instead of adding a second one. The discount is stored as text in c40.
    ''' </summary>
    Public Sub GuardarPromo()
        Dim r1 As DataGridViewRow
        For Each r1 In Me.gridSeleccionados.Rows
            C_FuncionesGenerales.Delete_BD_Local("tiposventaprecios", "", False, "numero=" & r1.Cells("codigo").Value & " and nomsalon='" & r1.Cells("Nomsalon").Value & "'")
            ' obtenerCodigo reads the maximum after the previous row's insert, so the codes within
            ' one save go up by one each.
            Dim codigo As Long = obtenerCodigo()
            Dim strSQL = ""
            strSQL = "codigo=" + CStr(codigo) + ","
            strSQL = strSQL + "numero=" & r1.Cells("codigo").Value & ","
            strSQL = strSQL + "c40='" & r1.Cells("descuento").Value & "',"
            strSQL = strSQL + "nomsalon='" & r1.Cells("Nomsalon").Value
            strSQL += "'"
            C_FuncionesGenerales.Insert_BD_Local("tiposventaprecios", strSQL, "", False, "")
        Next

    End Sub

    ''' <summary>
    ''' The next code is the highest codigo plus one: a maximum of 41 gives 42. On an empty table,
    ''' max is null and the result is 1.
    ''' </summary>
    Public Function obtenerCodigo() As Long

        Dim codpromo As Integer = 1
        Dim SSQL = "select max(codigo) as n from tiposventaprecios"
        Dim dr As DataTableReader = C_FuncionesGenerales.ConsultaBD_DataTableReader(SSQL)
        If dr.Read Then
            If Not IsDBNull(dr("n")) Then
                codpromo = dr("n") + 1
            End If
        End If
        dr.Close()
        Return codpromo
    End Function

    Public Function obtenerNumPromo() As Long
        Dim N As Long = 0
        ' Only codes from 0 to 999999 count. A maximum of 999999 gives 1000000, and no rows in
        ' that range give a null max and therefore 1.
        Dim dr1 As DataTableReader = C_FuncionesGenerales.ConsultaBD_DataTableReader("select max(codigo) as n from promociones where codigo>=0 and codigo<=999999")
        If dr1.Read Then
            N = (IIf(IsDBNull(dr1("n")), 0, dr1("n")) + 1)
        Else
            N = 1
        End If
        dr1.Close()

        Return N
    End Function


    Private Sub txtDescuento_GotFocus(sender As Object, e As EventArgs) Handles txtDescuento.GotFocus
        sender.BackColor = clr.ObtenerColor_Foco()
    End Sub

    Private Sub txtDescuento_LostFocus(sender As Object, e As EventArgs) Handles txtDescuento.LostFocus
        sender.BackColor = clr.ObtenercolorTextBox()
    End Sub

    Private Sub txtDescuento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescuento.KeyPress
        ' Each typed character goes through UtilidadCadenas.textoNumerico with the box and 2, and
        ' the character it returns replaces the one typed.
        e.KeyChar = UtilidadCadenas.textoNumerico(e.KeyChar(), sender, 2)
    End Sub
    ''' <summary>
    ''' Clicking a selected row deletes its stored record, matched by product number and salon name,
    ''' straight away and without confirmation, then removes the row.
    ''' </summary>
    Private Sub gridSeleccionados_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridSeleccionados.CellClick
        If (e.RowIndex > -1) Then

            C_FuncionesGenerales.Delete_BD_Local("tiposventaprecios", "", False, "numero=" & gridSeleccionados.Rows(e.RowIndex).Cells("codigo").Value & " and nomsalon='" & gridSeleccionados.Rows(e.RowIndex).Cells("Nomsalon").Value & "'")
            gridSeleccionados.Rows.RemoveAt(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Each change converts the text to a number and writes it to the descuento cell of the last
    ''' row, which is the product added most recently. Empty text leaves the cell unchanged.
    ''' </summary>
    Private Sub txtDescuento_TextChanged(sender As Object, e As EventArgs) Handles txtDescuento.TextChanged
        Dim des As Double = 0
        If txtDescuento.Text.Length > 0 Then
            des = txtDescuento.Text
            Me.gridSeleccionados.Rows(Me.gridSeleccionados.RowCount - 1).Cells("descuento").Value = des
        End If
    End Sub

    Private Sub frmPreciosTipoVenta_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _instance = Nothing
    End Sub

    Private Sub cmdContinuar_Click(sender As Object, e As EventArgs) Handles cmdContinuar.Click
        ' Clearing the box fires TextChanged with empty text, which writes nothing, so the last
        ' row keeps its discount.
        txtDescuento.Text = "" : frPrecioNuevo.Visible = False
    End Sub
    ''' <summary>
    ''' Every on-screen key button passes itself to EscribirTeclado.
    ''' </summary>
    Private Sub cmdKeyboard_Click(sender As Object, e As EventArgs) Handles bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, bt_4.Click, Button28.Click, bt_2.Click, bt_3.Click, bt_7.Click, bt_1.Click, Button32.Click, bt_0.Click, Button33.Click, bt_ce.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button16.Click, Button17.Click, Button5.Click, Button2.Click, Button22.Click, Button21.Click, Button34.Click, Button35.Click, Button36.Click, Button23.Click, Button29.Click, Button30.Click, Button31.Click, Button12.Click, Button8.Click, Button7.Click, Button6.Click, Button18.Click, Button19.Click, Button20.Click
        EscribirTeclado(sender)
    End Sub

    ''' <summary>
    ''' Resets all four salon buttons to the button colour and marks the clicked one in yellow. Its
    ''' Tag becomes salon_actual. Its Text goes to lblSalon, which is later copied into Nomsalon,
    ''' the salon name that saved records are matched by.
    ''' </summary>
    Private Sub asignarcolorbotonessalones(sender As Object, e As EventArgs) Handles cmdPedido.Click, cmdRecogida.Click, cmdLLevar.Click, cmdLocal.Click
        cmdLocal.BackColor = clr.ObtenercolorFondoBoton()
        cmdLLevar.BackColor = clr.ObtenercolorFondoBoton()
        cmdPedido.BackColor = clr.ObtenercolorFondoBoton()
        cmdRecogida.BackColor = clr.ObtenercolorFondoBoton()
        sender.BackColor = Color.Yellow
        salon_actual = sender.Tag
        lblSalon.Text = sender.Text
    End Sub

End Class
