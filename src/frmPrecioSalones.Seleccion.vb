' Lets the user narrow a product grid, pick products for the chosen salon with a typed price, and
' save those prices as promotion rows. A family panel click or the search boxes narrow
' gridProductos through Filtrar_DataGridView, which sets a filter on origenDatos. Clicking a
' product, once codSalonSeleccionado is above zero, copies its row into gridSeleccionados with the
' price, salon code and salon name. Typing in txtDescuento then rewrites the price of the last
' selected row. Accepting runs GuardarPromo, which replaces each selected product's promotion row
' in the database.
Imports PanelTactil2017
Imports UtilidadesNet
Partial Public Class frmPrecioSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last of the two search boxes or the price box to receive focus, recorded by the shared
    ''' GotFocus handler.
    ''' </summary>
    Dim ct_foco As TextBox

    ''' <summary>
    ''' Salon that clicked products are assigned to; zero or below counts as no salon chosen, and
    ''' product clicks are refused with a message.
    ''' </summary>
    Dim codSalonSeleccionado As Integer

#Region "Funciones buscador"
    Private Sub botonFamilia_EventoClick(sender As Object, cv As Object)
        Dim c As ObjetoPanel = cv

        Dim cod As String
        If c.Valor Is Nothing Then
            cod = Todos
            cargar_grid_productos()
        Else
            Dim obj = CType(c.Valor, FamiliaObj)
            cod = obj.codigo


            lblFamilia.Text = obj.nombre
            lblFamilia.Visible = True
            cargarproductosprimer(cod)
        End If
    End Sub

    Function Filtrar_DataGridView(ByVal campo As String, ByVal valor As String) As Integer 'campo=columna en la q tiene que estar valor para que demuestre la fila

        If origenDatos.DataSource Is Nothing Then
            Return 0
        End If
        Try
            ' A quote in the text is doubled, as the filter expression writes it.
            valor = Replace(valor, "'", "''")
            Dim strFilter As String = String.Empty
            Dim aux As String = UCase(campo)
            Select Case aux
                Case ("CODIGO")
                    If valor <> Todos Then
                        strFilter = "convert([cod_producto],'System.String') Like '" & valor & "%'"
                    End If
                Case ("CONTIENE_NOMBRE")
                    If valor <> "" Then
                        strFilter = "convert([Nombre],'System.String') Like '%" & valor & "%'"
                    End If
                Case ("NOMBRE")
                    If valor <> "" Then
                        strFilter = "convert([Nombre],'System.String') Like '" & valor & "%'"
                    End If
            End Select


            origenDatos.Filter = strFilter
            gridProductos.DataSource = origenDatos.DataSource
            Return origenDatos.Count
        Catch ex As Exception

        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Also handles the price box. It highlights the focused box and selects its text so the next
    ''' typed or keypad input replaces it; sender is used late-bound.
    ''' </summary>
    Private Sub ct_buscar_n_GotFocus(sender As Object, e As EventArgs) Handles ct_buscar_n.GotFocus, ct_buscar_c.GotFocus, txtDescuento.GotFocus
        ct_foco = sender
        sender.backcolor = clsColor.ObtenerColor_Foco
        sender.SelectAll()
    End Sub

    ''' <summary>
    ''' Name search runs only when Enter is pressed, as a prefix match, whereas the code box filters
    ''' on every change.
    ''' </summary>
    Private Sub ct_buscar_c_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ct_buscar_c.KeyPress
        If e.KeyChar = Convert.ToChar(ConsoleKey.Enter) Then
            Filtrar_DataGridView("NOMBRE", ct_buscar_c.Text)
        End If
    End Sub

    Private Sub ct_buscar_n_LostFocus(sender As Object, e As EventArgs) Handles ct_buscar_n.LostFocus, ct_buscar_c.LostFocus, txtDescuento.LostFocus
        sender.backcolor = clsColor.ObtenercolorTextBox
    End Sub

    Private Sub ct_buscar_n_TextChanged(sender As Object, e As EventArgs) Handles ct_buscar_n.TextChanged
        Filtrar_DataGridView(CADENA_CODIGO, ct_buscar_n.Text)

    End Sub

    ''' <summary>
    ''' Header clicks (RowIndex -1) are ignored. A product is added only for a chosen salon, and
    ''' only if it is not already selected for that same salon. After adding, the price panel
    ''' appears, exit is hidden and focus goes to txtDescuento, so the typed price lands on the new
    ''' row through txtDescuento_TextChanged.
    ''' </summary>
    Private Sub gridProductos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridProductos.CellClick
        If e.RowIndex > -1 Then
            If codSalonSeleccionado > 0 Then
                If Not EstaEnPedidoSalon(e.RowIndex) Then
                    AgregarPedidoEnSalon(e.RowIndex)
                    frPrecioNuevo.Visible = True
                    frGuardar.Visible = True
                    cmdSalirAlta.Visible = False
                    txtDescuento.Focus()
                Else
                    MsgBox(ERR_PROD_EN_OTRO_SALON, MsgBoxStyle.Critical, ERR_DATOS_IRREGULARES)
                End If
            Else
                MsgBox(ERR_SALON_NO_ELEGIDO, MsgBoxStyle.Critical, CADENA_ERROR)
            End If
        End If


    End Sub
    Function EstaEnPromoTipo2(cod As String) As Boolean
        Dim lista As Boolean = False
        Dim consulta As String
        Dim dr As DataTableReader
        dr = cnn.ConsultaBD_DataTableReader(consulta)
        If dr.Read Then
            If dr(CADENA_CONTADOR) > 0 Then
                lista = True
            End If
        End If
        Return lista
    End Function
    ''' <summary>
    ''' Scans gridSeleccionados from the top and stops at the first row whose product code and salon
    ''' code both match. The same product under another salon is not a match, so one product can be
    ''' priced per salon. An empty grid gives False.
    ''' </summary>
    Private Function EstaEnPedidoSalon(ByVal filaProductos As Integer) As Boolean

        Dim esta As Boolean = False
        Dim i As Integer = 0

        While Not esta And i < gridSeleccionados.Rows.Count

            If (gridProductos.Rows(filaProductos).Cells(CADENA_CODIGO_PRODUCTO).Value = gridSeleccionados.Rows(i).Cells(CADENA_COD_PRODUCTO).Value And Me.codSalonSeleccionado = gridSeleccionados.Rows(i).Cells(CADENA_CODIGO_SALON).Value) Then
                esta = True
            Else
                i = i + 1
            End If
        End While

        Return esta

    End Function
    ''' <summary>
    ''' Columns are copied by index, so the first ColumnCount columns of gridSeleccionados must line
    ''' up with gridProductos. Rows.Add appends, so the new row is always the last one, which the
    ''' later cells and txtDescuento_TextChanged rely on.
    ''' </summary>
    Private Sub AgregarPedidoEnSalon(ByVal filaProductos As Integer)
        Dim fila As Integer = gridSeleccionados.Rows.Add()

        Dim numcolumnas As Integer = gridProductos.ColumnCount - 1
        For i As Integer = 0 To numcolumnas
            gridSeleccionados.Rows(gridSeleccionados.RowCount - 1).Cells(i).Value = gridProductos.Rows(filaProductos).Cells(i).Value
        Next

        Dim precioInicial As Double
        ' Double.TryParse uses the current culture for the decimal separator. Empty or unparsable
        ' text stores CADENA_ERROR in the price cell instead of a number.
        If txtDescuento.Text.Length > 0 AndAlso Double.TryParse(txtDescuento.Text, precioInicial) Then
            gridSeleccionados.Rows(gridSeleccionados.RowCount - 1).Cells(CADENA_PRECIO).Value = precioInicial
        Else
            gridSeleccionados.Rows(gridSeleccionados.RowCount - 1).Cells(CADENA_PRECIO).Value = CADENA_ERROR
        End If

        gridSeleccionados.Rows(gridSeleccionados.RowCount - 1).Cells(CADENA_CODIGO_SALON).Value = codSalonSeleccionado
        gridSeleccionados.Rows(gridSeleccionados.RowCount - 1).Cells(CADENA_SALON).Value = lblSalon.Text

        ' The source row is recoloured so the user can see which products are already taken.
        gridProductos.Rows(filaProductos).DefaultCellStyle.BackColor = clsColor.ObtenerColor_Resalto

    End Sub
    ''' <summary>
    ''' Returns CADENA_DESCONOCIDO when the code is zero or negative, when no salon row matches, or
    ''' when Nombre is null. The reader is opened and closed only for positive codes.
    ''' </summary>
    Public Function ObtenerNomSalonPedido(ByVal codigo As Long) As String
        Dim nombre As String = CADENA_DESCONOCIDO
        If codigo > 0 Then
            Dim consulta As String
            consulta = "SELECT salon.Nombre FROM salon WHERE salon.Codigo = " & codigo
            Dim dr = cnn.ConsultaBD_DataTableReader(consulta)

            If dr.Read Then
                nombre = IIf(IsDBNull(dr.Item("Nombre")), CADENA_DESCONOCIDO, dr.Item("Nombre"))
            End If

            dr.Close()
        End If
        Return nombre
    End Function
    ''' <summary>
    ''' Looks for a PDF named after the form title, lowercased with spaces removed, in Manuales
    ''' under the startup folder. Example: "Precio Salones" becomes preciosalones.pdf. Nothing
    ''' happens when the file is absent.
    ''' </summary>
    Private Sub cmdAyuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click
        If System.IO.File.Exists(Application.StartupPath & "\Manuales\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf") Then
            Process.Start(Application.StartupPath & "\Manuales\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf")
        End If
    End Sub
    Private Sub cmdSalirAlta_Click(sender As Object, e As EventArgs) Handles cmdSalirAlta.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hides the save panel and restores exit without touching the selected rows or the database.
    ''' </summary>
    Private Sub cmdCancelarDescuento_Click(sender As Object, e As EventArgs) Handles cmdCancelarDescuento.Click
        frGuardar.Visible = False
        cmdSalirAlta.Visible = True
    End Sub

    Private Sub cmdAceptarDescuento_Click(sender As Object, e As EventArgs) Handles cmdAceptarDescuento.Click
        Dim sigue As Boolean = True
        If sigue Then

            GuardarPromo()

            frGuardar.Visible = False
            cmdSalirAlta.Visible = True
        Else
            MsgBox(ERR_CAMPOS_VACIOS, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' For each selected row, any promotion with the same product and detail-promotion code is
    ''' deleted first and then inserted again. Saving twice therefore replaces rows instead of
    ''' duplicating them.
    ''' </summary>
    Sub GuardarPromo()
        Dim consulta As String


        For Each fila As DataGridViewRow In gridSeleccionados.Rows
            cnn.Delete_BD_Local(TABLA_PROMOCION, "", False, "promocion.codigoProducto  = " & fila.Cells(CADENA_COD_PRODUCTO).Value & " And promocion.codDetallepromocion  = " & fila.Cells(CADENA_COD_DETALLE_PROMO).Value)
            ' The code is fetched after the delete and once per row, so each insert sees the code
            ' used by the previous one. Example: a maximum of 4 gives 5, then 6.
            Dim codPromocion As Long = obtenerCodigo()
            consulta = "promocion.codPromocion  = " & codPromocion & ", "
            consulta = consulta & "promocion.codigoProducto  = " & fila.Cells(CADENA_COD_PRODUCTO).Value & ", "
            consulta = consulta & "promocion.Precio  = '" & fila.Cells(CADENA_PRECIO).Value & "', "
            consulta = consulta & "promocion.codDetallepromocion  = " & fila.Cells(CADENA_COD_DETALLE_PROMO).Value & ", "
            consulta = consulta & "promocion.salon  = 0"

            cnn.Insert_BD_Local(TABLA_PROMOCION, consulta, "", False, "")

        Next
    End Sub
    ''' <summary>
    ''' Numbers come from the highest existing code plus one. The cast to unsigned makes text codes
    ''' compare numerically: with "9" and "10" the result is 11, not 10. An empty table gives a null
    ''' MAX and so keeps 1.
    ''' </summary>
    Function obtenerCodigo() As Long
        Dim codigo As Integer = 1
        Dim consulta As String
        consulta = "SELECT MAX(CAST(promocion.codPromocion AS unsigned)) AS codigo FROM promocion"
        Dim dr As DataTableReader
        dr = cnn.ConsultaBD_DataTableReader(consulta)

        If dr.Read Then
            If Not IsDBNull(dr.Item("codigo")) Then
                codigo = (dr.Item("codigo") + 1)
            End If
        End If

        dr.Close()
        Return codigo
    End Function
    ''' <summary>
    ''' Toggles the button between yellow, marking it as selected, and the default button colour.
    ''' </summary>
    Private Sub cmdSeleccionarProductos_Click(sender As Object, e As EventArgs)

        If CType(sender.BackColor, Color) = Color.Yellow Then
            sender.BackColor = clsColor.ObtenercolorFondoBoton
        Else
            sender.BackColor = Color.Yellow
        End If

    End Sub
    ''' <summary>
    ''' Returns the stored maximum plus one, so a maximum of 7 gives 8. A null maximum or no row at
    ''' all gives 1.
    ''' </summary>
    Function obtenerNumPromo() As Long 'Devuelve el numero de promo a asignar cuando se cree la siguiente
        Dim num As Long = 0


        Dim dr = cnn.ConsultaBD_DataTableReader(CONS_MAX_NUM_PROMO)


        If dr.Read Then
            num = IIf(IsDBNull(dr.Item(CADENA_NUM_PROMO)), 0, dr.Item(CADENA_NUM_PROMO)) + 1
        Else
            num = 1

        End If
        dr.Close()
        Return num
    End Function
#End Region
#Region "Barra Tipo 2"
    Private Sub txtDescuento_GotFocus(sender As Object, e As EventArgs) Handles txtDescuento.GotFocus
        sender.BackColor = clsColor.ObtenerColor_Foco
    End Sub

    Private Sub txtDescuento_LostFocus(sender As Object, e As EventArgs) Handles txtDescuento.LostFocus
        sender.BackColor = clsColor.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' Each typed key passes through comprobaciones.textoNumerico with the argument 2. The
    ''' character it returns replaces the typed one.
    ''' </summary>
    Private Sub txtDescuento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescuento.KeyPress
        e.KeyChar = comprobaciones.textoNumerico(e.KeyChar, sender, 2)
    End Sub

    ''' <summary>
    ''' The promotion is deleted in the database at once, before the grid row is removed, because
    ''' its product and detail codes are read from that row.
    ''' </summary>
    Private Sub ELIMINAR_EnlaceProductos(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridSeleccionados.CellClick
        If e.RowIndex > -1 Then
            cnn.Delete_BD_Local(TABLA_PROMOCION, "", False, "promocion.codigoProducto  = " & gridSeleccionados.Rows(e.RowIndex).Cells(CADENA_COD_PRODUCTO).Value & " And promocion.codDetallepromocion  = " & gridSeleccionados.Rows(e.RowIndex).Cells(CADENA_COD_DETALLE_PROMO).Value)
            gridSeleccionados.Rows.RemoveAt(e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Always writes to the last row of gridSeleccionados, which is the one AgregarPedidoEnSalon
    ''' just appended. Empty text leaves the cell as it is.
    ''' </summary>
    Private Sub txtDescuento_TextChanged(sender As Object, e As EventArgs) Handles txtDescuento.TextChanged
        Dim precio As Double = 0
        If txtDescuento.Text.Length > 0 Then
            precio = CDbl(txtDescuento.Text)
            gridSeleccionados.Rows(gridSeleccionados.RowCount - 1).Cells(CADENA_PRECIO).Value = precio
        End If

    End Sub

#End Region

    Private Sub frmPrecioSalones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Resets instancia so it no longer refers to this closing form.
        instancia = Nothing



    End Sub

    ''' <summary>
    ''' Clearing the price fires TextChanged with empty text, which keeps the price already in the
    ''' last row.
    ''' </summary>
    Private Sub cmdContinuar_Click(sender As Object, e As EventArgs) Handles cmdContinuar.Click
        txtDescuento.Text = ""
        frPrecioNuevo.Visible = False
    End Sub

    Private Sub cmd_numero_Click(sender As Object, e As EventArgs) Handles _
        bt_0.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, _
        bt_8.Click, bt_9.Click, bt_ce.Click, _
        Button2.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, _
       Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, _
        Button21.Click, Button22.Click, Button23.Click, _
        Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, _
      Button34.Click, Button35.Click, Button36.Click
        ' Every digit, clear and letter key of the on-screen keypad is passed here with the
        ' clicked button.
        EscribirTeclado(sender)
    End Sub
    Partial Public Class Salon
        Private _codigo, _numSalon, _imagen, _color, _nombre As String
        Private _recargo As Integer
        Private _barra As Boolean
        ''' <summary>
        ''' Values are stored once as given, without checks, and read back through read-only
        ''' properties.
        ''' </summary>
        Sub New(ByVal codigo As String, ByVal numSalon As String, imagen As String, recargo As Integer, color As String, nombre As String, barra As Boolean)
            _codigo = codigo
            _numSalon = numSalon
            _imagen = imagen
            _color = color
            _nombre = nombre
            _recargo = recargo
            _barra = barra

        End Sub
        ReadOnly Property codigo() As String
            Get
                Return _codigo
            End Get
        End Property
        ReadOnly Property nombre() As String
            Get
                Return _nombre
            End Get
        End Property
        ReadOnly Property imagen() As String
            Get
                Return _imagen
            End Get
        End Property
        ReadOnly Property color() As String
            Get
                Return _color
            End Get
        End Property
        ReadOnly Property recargo() As Integer
            Get
                Return _recargo
            End Get
        End Property
    End Class

End Class
