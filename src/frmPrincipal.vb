' Maintains price lists per terminal, kept as a header row in Tabla_lista and product lines in
' Tabla_LP, linked by Codigo_lista. Double-clicking a product in grid_productos shows its price
' and opens txt_nuevoprecio; leaving that box runs anadirproducto and reloads
' grid_productosincluidos. Double-clicking an included line deletes it after confirmation and
' reloads through cargardatoslista. Bt_aceptar validates the name and terminal, then updates the
' header or inserts a new one under the code from obtenerCodigo, moving lines with a null list
' code onto it. The shared fields LB_Lista and Terminal, and the label lb_codigolista, carry the
' current list between these handlers.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the header of list LB_Lista into the form and sets Terminal, then appends one grid row
    ''' per product line. The grid is not cleared here, so callers that reload must clear it first.
    ''' </summary>
    Public Sub cargardatoslista()
        Dim codigo As Integer
        Dim descripcion As String
        Dim codigolista As Decimal
        Dim preciolista As Decimal
        Dim fila As Integer
        Dim Sql_Listas As String = ""
        ' LB_Lista is placed into the SQL unquoted, as a numeric literal.
        Sql_Listas = "SELECT * FROM " & Tabla_lista & " WHERE Codigo_lista=" & LB_Lista & ""
        Dim Reader As DataTableReader
        Reader = ConsultaBD_DataTableReader(Sql_Listas)

        'Cargo los datos cabecera de la lista
        If Reader.Read = True Then
            Txt_nombrelista.Text = Reader("Nombre_lista")
            DateTimePicker_desde.Value = Reader("Fecha_vigencia_desde")
            DateTimePicker_hasta.Value = Reader("Fecha_vigencia_hasta")
            ' IIf evaluates both branches, so each Reader lookup runs even when the value is null;
            ' a null hour shows as NuloTxt.
            DateTimePicker_horadesde.Text = IIf(IsDBNull(Reader("Hora_desde")), NuloTxt, Reader("Hora_desde"))
            DateTimePicker_horahasta.Text = IIf(IsDBNull(Reader("Hora_hasta")), NuloTxt, Reader("Hora_hasta"))
            lb_codigolista.Text = Reader("Codigo_lista")
            ' A null terminal becomes 0, which Bt_aceptar rejects with its terminal message until
            ' a terminal is set.
            Terminal = CInt(IIf(IsDBNull(Reader("Terminal")), 0, Reader("Terminal")))
            lblTerminal.Text = "Terminal:" & Terminal
            lblTerminal.Visible = True
        End If

        Sql_Listas = "SELECT * FROM " & Tabla_LP & " WHERE Codigo_lista=" & LB_Lista & ""
        Reader = ConsultaBD_DataTableReader(Sql_Listas)

        'Cargo los datos de la lista
        While Reader.Read = True
            codigo = Reader("codigo_producto")
            descripcion = Reader("descripcion")
            preciolista = Reader("precio")
            codigolista = Reader("Codigo_lista")
            ' RowCount read before Add is used as the index of the row Add creates.
            fila = grid_productosincluidos.RowCount

            grid_productosincluidos.Rows.Add()
            grid_productosincluidos.Rows(fila).Cells(0).Value = descripcion
            grid_productosincluidos.Rows(fila).Cells(1).Value = preciolista
            grid_productosincluidos.Rows(fila).Cells(2).Value = codigolista
            grid_productosincluidos.Rows(fila).Cells(3).Value = codigo
            ' Layout is reapplied on every row. The widths are 50/25/25 percent of the grid: a
            ' grid 400 wide gives columns 0, 1 and 2 widths of 200, 100 and 100. Column 3, the
            ' product code, keeps its own width.
            grid_productosincluidos.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grid_productosincluidos.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grid_productosincluidos.Columns(2).Width = (((grid_productosincluidos.Width * 25) / 100))
            grid_productosincluidos.Columns(0).Width = (((grid_productosincluidos.Width * 50) / 100))
            grid_productosincluidos.Columns(1).Width = (((grid_productosincluidos.Width * 25) / 100))
        End While
    End Sub

    ''' <summary>
    ''' Uses CurrentRow rather than e.RowIndex. Column 3 is read as the current price. Focus moves
    ''' to txt_nuevoprecio so that leaving it fires txt_nuevoprecio_Leave, which adds the product.
    ''' </summary>
    Private Sub Grid_productos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_productos.CellDoubleClick
        Dim fila As Integer
        fila = grid_productos.CurrentRow.Index
        txt_precioactual.Text = grid_productos.Rows(fila).Cells(3).Value.ToString
        txt_nuevoprecio.Enabled = True
        txt_nuevoprecio.Focus()
        txt_nuevoprecio.BackColor = color_foco
        Txt_nombrelista.BackColor = color_cajatexto
    End Sub
    ''' <summary>
    ''' Adds the product selected in grid_productos (column 0 code, column 1 description) to the
    ''' list in lb_codigolista, unless that product is already on the list.
    ''' </summary>
    Public Sub anadirproducto()
        Dim fila As Integer
        Dim codigo As String
        Dim descripcion As String
        Dim Registro As String = ""
        Dim Sql_ComprobarProducto As String = ""
        Dim Reader As DataTableReader

        fila = grid_productos.CurrentRow.Index
        codigo = grid_productos.Rows(fila).Cells(0).Value.ToString
        descripcion = grid_productos.Rows(fila).Cells(1).Value.ToString
        ' The product code is unquoted here but quoted in the insert below.
        Sql_ComprobarProducto = "SELECT * FROM " & Tabla_LP & " WHERE Codigo_producto=" & codigo & " AND Codigo_lista = " & lb_codigolista.Text & ""
        Reader = ConsultaBD_DataTableReader(Sql_ComprobarProducto)
        If Reader.Read = True Then
            MsgBox("El producto ya se ha incluido en la lista")
        Else
            ' Registro is a run of field='value' pairs, each ending in a comma. The same format is
            ' passed to Update_BD_Local in Bt_aceptar_Click.
            Registro = "Codigo_producto='" & codigo & "',"
            ' Single quotes are doubled so typed text cannot end the SQL string.
            Registro = Registro & "Precio='" & Replace(txt_nuevoprecio.Text, "'", "''") & "',"
            Registro = Registro & "Codigo_lista='" & lb_codigolista.Text & "',"
            Registro = Registro & "Fecha_vigencia_desde=Null,"
            ' Terminal is the shared value last set by cargardatoslista or elsewhere on the form.
            Registro = Registro & "Terminal='" & Terminal & "',"
            Registro = Registro & "descripcion='" & Replace(descripcion, "'", "''") & "',"
            Insert_BD_Local(Tabla_LP, Registro, "", False, "")
        End If
    End Sub

    Private Sub txt_nuevoprecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nuevoprecio.KeyPress
        ' textoNumericoDosDecimales returns the character to keep for a price with two decimals.
        e.KeyChar = textoNumericoDosDecimales(e.KeyChar, sender)
    End Sub

    ''' <summary>
    ''' An empty box saves nothing and only shows a message. Otherwise the product is added, and
    ''' only the product lines (not the header) are reloaded, with the same loop as
    ''' cargardatoslista.
    ''' </summary>
    Private Sub txt_nuevoprecio_Leave(sender As Object, e As EventArgs) Handles txt_nuevoprecio.Leave
        Dim codigo As Decimal
        Dim descripcion As String
        Dim codigolista As Decimal
        Dim preciolista As Decimal
        Dim fila As Integer
        Dim Reader As DataTableReader

        If txt_nuevoprecio.Text.Length > 0 Then
            anadirproducto()
            'Limpio y vuelvo a cargar el grid del pie con todos los productos de la lista
            grid_productosincluidos.Rows.Clear()
            Dim Sql_Listas As String = ""
            ' LB_Lista is resynced from the label; a non-numeric label gives Val 0, so no lines
            ' load.
            LB_Lista = CInt(Val(lb_codigolista.Text))

            Sql_Listas = "SELECT * FROM " & Tabla_LP & " WHERE Codigo_lista=" & LB_Lista & ""
            Reader = ConsultaBD_DataTableReader(Sql_Listas)
            'Cargo los datos de la lista
            While Reader.Read = True
                codigo = Reader("codigo_producto")
                descripcion = Reader("descripcion")
                preciolista = Reader("precio")
                codigolista = Reader("Codigo_lista")
                fila = grid_productosincluidos.RowCount

                grid_productosincluidos.Rows.Add()
                grid_productosincluidos.Rows(fila).Cells(0).Value = descripcion
                grid_productosincluidos.Rows(fila).Cells(1).Value = preciolista
                grid_productosincluidos.Rows(fila).Cells(2).Value = codigolista
                grid_productosincluidos.Rows(fila).Cells(3).Value = codigo
                grid_productosincluidos.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                grid_productosincluidos.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                grid_productosincluidos.Columns(2).Width = (((grid_productosincluidos.Width * 25) / 100))
                grid_productosincluidos.Columns(0).Width = (((grid_productosincluidos.Width * 50) / 100))
                grid_productosincluidos.Columns(1).Width = (((grid_productosincluidos.Width * 25) / 100))
            End While
            ' Both boxes are emptied so the next product starts from a blank price.
            txt_precioactual.Text = ""
            txt_nuevoprecio.Text = ""
        Else
            MsgBox("El producto no tiene precio al ser gratis")
        End If

    End Sub

    ''' <summary>
    ''' Column 3 holds the product code placed there by cargardatoslista; the string converts to
    ''' Integer on assignment.
    ''' </summary>
    Private Sub Grid_productosincluidos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_productosincluidos.CellDoubleClick
        Dim descripcion As String
        Dim fila As Integer
        Dim borrado As Integer
        fila = grid_productosincluidos.CurrentRow.Index
        borrado = grid_productosincluidos.Rows(fila).Cells(3).Value.ToString
        descripcion = grid_productosincluidos.Rows(fila).Cells(0).Value.ToString
        If MsgBox("¿Desea eliminar el producto " & descripcion & " de la lista?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' The delete is scoped by LB_Lista, not lb_codigolista, so both must name the same list.
        GrabacionBD("DELETE FROM " & Tabla_LP & " WHERE Codigo_producto=" & borrado & " AND Codigo_lista=" & LB_Lista & "")
        grid_productosincluidos.Rows.Clear()
        ' Reloads the header controls as well as the lines.
        cargardatoslista()
    End Sub

    ''' <summary>
    ''' Leaves the list editor, restoring the price-list panel with only the new and exit buttons.
    ''' </summary>
    Private Sub Bt_volverlista_Click(sender As Object, e As EventArgs)
        Panel_lista.Visible = False
        panel_listaprecios.Visible = True
        bt_volverlista.Visible = False
        bt_cancelar.Visible = False
        bt_aceptar.Visible = False
        cmdnuevo.Visible = True
        bt_salir.Visible = True
    End Sub
    ''' <summary>
    ''' Returns the highest Codigo_lista plus one, or 1 when there is no row or the max is null
    ''' (empty table). For example, a max of 7 gives 8. The result is narrowed with CInt although
    ''' the function returns Long.
    ''' </summary>
    Function obtenerCodigo() As Long
        obtenerCodigo = 1
        Dim Sql_Num_Lista As String
        Dim Reader As DataTableReader
        Sql_Num_Lista = "SELECT max(Codigo_lista) from " & Tabla_lista
        Reader = ConsultaBD_DataTableReader(Sql_Num_Lista)
        If Reader.Read Then
            ' The unnamed aggregate column is read by the name Expr1000.
            If Not IsDBNull(Reader("Expr1000")) Then
                obtenerCodigo = CInt(Reader("Expr1000") + 1)
            End If
        End If
        Reader.Close()
    End Function

    ''' <summary>
    ''' Checks the name first, then the terminal; only then does ModoEdicion choose between updating
    ''' and creating.
    ''' </summary>
    Private Sub Bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        Dim codigolista As String
        Dim Registro As String = ""
        Dim Reader As DataTableReader

        If Txt_nombrelista.Text.Length > 0 Then
            If Terminal > 0 Then
                If ModoEdicion = ConstBotonModificar Then 'Si estoy en modo modificar
                    Txt_nombrelista.Text = IIf(IsDBNull(Txt_nombrelista.Text), NuloTxt, Txt_nombrelista.Text)
                    DateTimePicker_desde.Text = IIf(IsDBNull(DateTimePicker_desde.Text), NuloTxt, DateTimePicker_desde.Text)
                    DateTimePicker_hasta.Text = IIf(IsDBNull(DateTimePicker_hasta.Text), NuloTxt, DateTimePicker_hasta.Text)
                    DateTimePicker_horadesde.Text = IIf(IsDBNull(DateTimePicker_horadesde.Text), NuloTxt, DateTimePicker_horadesde.Text)
                    DateTimePicker_horahasta.Text = IIf(IsDBNull(DateTimePicker_horahasta.Text), NuloTxt, DateTimePicker_horahasta.Text)
                    ' codigolista is a String, so the Val result is converted back to text for the
                    ' SQL.
                    codigolista = Val(lb_codigolista.Text)
                    Registro = "nombre_lista='" & Replace(Txt_nombrelista.Text, "'", "''") & "',"
                    Registro = Registro & "fecha_vigencia_desde='" & DateTimePicker_desde.Text & "',"
                    Registro = Registro & "fecha_vigencia_hasta='" & DateTimePicker_hasta.Text & "',"
                    Registro = Registro & "Hora_desde='" & DateTimePicker_horadesde.Text & "',"
                    Registro = Registro & "Hora_hasta='" & DateTimePicker_horahasta.Text & "',"
                    Registro = Registro & "Terminal='" & Terminal & "',"
                    Update_BD_Local(Tabla_lista, Registro, "", False, "Codigo_lista=" & codigolista & NuloTxt, False, "", "", "", -1)
                    ' Product lines whose Codigo_lista is still null are given this list's code.
                    Update_BD_Local(Tabla_LP, "codigo_lista='" & codigolista & "',", "", False, "Codigo_lista IS NULL", False, "", "", "", -1)
                    bt_aceptar.Visible = False
                    bt_cancelar.Visible = False
                    cmdnuevo.Visible = True
                    PantallaInicial()
                End If

                If ModoEdicion = ConstBotonAniadir Then 'Si estoy en modo crear
                    Txt_nombrelista.Text = IIf(IsDBNull(Txt_nombrelista.Text), NuloTxt, Txt_nombrelista.Text)
                    DateTimePicker_desde.Text = IIf(IsDBNull(DateTimePicker_desde.Text), NuloTxt, DateTimePicker_desde.Text)
                    DateTimePicker_hasta.Text = IIf(IsDBNull(DateTimePicker_hasta.Text), NuloTxt, DateTimePicker_hasta.Text)
                    DateTimePicker_horadesde.Text = IIf(IsDBNull(DateTimePicker_horadesde.Text), NuloTxt, DateTimePicker_horadesde.Text)
                    DateTimePicker_horahasta.Text = IIf(IsDBNull(DateTimePicker_horahasta.Text), NuloTxt, DateTimePicker_horahasta.Text)

                    ' The new code is computed before the insert from the current maximum.
                    Dim NuevoCodigo As Long = obtenerCodigo()

                    Registro = "Codigo_lista='" & NuevoCodigo & "',"
                    Registro = Registro & "nombre_lista='" & Replace(Txt_nombrelista.Text, "'", "''") & "',"
                    ' Date.Now is written as text in the current culture's format.
                    Registro = Registro & "Fecha='" & Date.Now & "',"
                    Registro = Registro & "fecha_vigencia_desde='" & DateTimePicker_desde.Text & "',"
                    Registro = Registro & "fecha_vigencia_hasta='" & DateTimePicker_hasta.Text & "',"
                    Registro = Registro & "Hora_desde='" & DateTimePicker_horadesde.Text & "',"
                    Registro = Registro & "Hora_hasta='" & DateTimePicker_horahasta.Text & "',"
                    Registro = Registro & "Terminal='" & Terminal & "',"
                    Insert_BD_Local(Tabla_lista, Registro, "", False, "")
                    ' Lines saved with no list code are attached to the newly inserted list.
                    Update_BD_Local(Tabla_LP, "codigo_lista='" & NuevoCodigo & "',", "", False, "Codigo_lista IS NULL", False, "", "", "", -1)
                    Panel_productosincluidos.Visible = True
                    grid_productosincluidos.Enabled = True
                    bt_anadirproductos.Visible = True

                    Dim Sql_EnviarAPanel As String = ""
                    ' The new list is read back by its code, since an older list may have the same name.
                    Sql_EnviarAPanel = "SELECT * FROM " & Tabla_lista & " WHERE  Codigo_lista=" & NuevoCodigo
                    Reader = ConsultaBD_DataTableReader(Sql_EnviarAPanel)
                    If Reader.Read = True Then
                        lb_codigolista.Text = Reader("Codigo_lista")
                    End If
                    ' LB_Lista must be set before cargardatoslista, which queries by it.
                    codigolista = Val(lb_codigolista.Text)
                    LB_Lista = codigolista
                    ' cargardatoslista appends to grid_productosincluidos as it stands.
                    cargardatoslista()
                    bt_cancelar.Visible = False
                    bt_aceptar.Visible = False
                    bt_volverlista.Visible = True
                    ' The add-products timer restarts with its counter at zero and ticks every
                    ' second.
                    contadoranadirproductos = 0
                    Timer_anadirproductos.Interval = 1000
                    Timer_anadirproductos.Enabled = True
                    cmdnuevo.Visible = False
                    bt_salir.Visible = False
                End If
            Else
                ' Terminal 0, whether unset or loaded from a null, stops the save here.
                MsgBox("Debe indicar el nº de terminal.", MsgBoxStyle.Information, "Lista de precios por terminal.")
            End If
        Else
            MsgBox("Debe indicar el nombre de la lista.", MsgBoxStyle.Information, "Lista de precios por terminal.")
            Txt_nombrelista.Focus()
        End If

    End Sub


End Class
