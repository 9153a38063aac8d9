Imports Lista_Precios

Public Class NuevaListaTests

    ''' <summary>
    ''' Two products shared by the tests that add prices. Row 0 of the product grid is expected to
    ''' be Agua (101) and row 1 Cola (102), as the checks on lineas_lista show when row 0 is saved
    ''' at 3.50.
    ''' </summary>
    Private Const Productos As String = "INSERT INTO producto VALUES (101, 'Agua', 1, 1, 0, 1.2), (102, 'Cola', 1, 1, 0, 2.0);"

    ''' <summary>
    ''' Every test opens frmPrincipal through Instance with the same arguments and shows it, so the
    ''' form's Load has run before any control is touched.
    ''' </summary>
    Private Shared Function Abrir(con As Object) As frmPrincipal
        Dim formulario = frmPrincipal.Instance(con, "C", "P1", "cat")
        formulario.Show()
        Return formulario
    End Function

    ''' <summary>
    ''' Returns the messages raised while bt_aceptar is clicked. The tests compare it with the
    ''' expected validation texts, or with an empty list when the save goes through.
    ''' </summary>
    Private Shared Function Aceptar(formulario As frmPrincipal) As List(Of String)
        Return ConMensajes(Sub() Control(Of Button)(formulario, "bt_aceptar").PerformClick())
    End Function

    ' Nuevo, then Aceptar with name Verano, hours and terminal 2.
    Private Shared Sub CrearVerano(formulario As frmPrincipal)
        Control(Of Button)(formulario, "cmdnuevo").PerformClick()
        Control(Of TextBox)(formulario, "Txt_nombrelista").Text = "Verano"
        Control(Of TextBox)(formulario, "DateTimePicker_horadesde").Text = "9:00 AM"
        Control(Of TextBox)(formulario, "DateTimePicker_horahasta").Text = "11:00 PM"
        Control(Of TextBox)(formulario, "txtTerminal").Text = "2"
        Aceptar(formulario)
    End Sub

    ' Shows the products, double-clicks the product of row fila and leaves the new price box with precio.
    Private Shared Function Anadir(formulario As frmPrincipal, fila As Integer, precio As String) As List(Of String)
        Dim rejilla = Control(Of DataGridView)(formulario, "grid_productos")
        ' The current cell and the event's row both point at fila, so the double-click handler
        ' sees the same product whichever one it reads.
        rejilla.CurrentCell = rejilla.Rows(fila).Cells(0)
        Llamar(formulario, "Grid_productos_CellDoubleClick", rejilla, New DataGridViewCellEventArgs(0, fila))
        Control(Of TextBox)(formulario, "txt_nuevoprecio").Text = precio
        ' Leaving the price box is what stores the line, so messages are captured around that
        ' call. An empty list is followed by the price being found in lineas_lista.
        Return ConMensajes(Sub() Llamar(formulario, "txt_nuevoprecio_Leave", Nothing, EventArgs.Empty))
    End Function

    <Fact>
    Public Sub CreaUnaListaConNombreYTerminalYRechazaLaQueNoLosTiene()
        Dim con = CrearBD("Lista1.mdb")
        Dim formulario = Abrir(con)
        ' The name is validated before the terminal. While either check fails, Aceptar writes
        ' nothing, which the zero count in listas confirms.
        Control(Of Button)(formulario, "cmdnuevo").PerformClick()
        Assert.Equal({"Debe indicar el nombre de la lista."}, Aceptar(formulario))
        Control(Of TextBox)(formulario, "Txt_nombrelista").Text = "Verano"
        Assert.Equal({"Debe indicar el nº de terminal."}, Aceptar(formulario))
        Assert.Equal(0L, Valor(con, "SELECT COUNT(*) FROM listas"))
        Control(Of TextBox)(formulario, "txtTerminal").Text = "2"
        Aceptar(formulario)
        ' The first list gets Codigo_lista 1, and the terminal typed as "2" reads back as the
        ' number 2L.
        Assert.Equal(2L, Valor(con, "SELECT Terminal FROM listas WHERE Codigo_lista = 1 AND Nombre_lista = 'Verano'"))
        Assert.Equal("1", Control(Of Label)(formulario, "lb_codigolista").Text)
        ' After a successful save the included-products panel is visible and the add-products
        ' timer is running.
        Assert.True(Control(Of Panel)(formulario, "Panel_productosincluidos").Visible)
        Assert.True(Control(Of Timer)(formulario, "Timer_anadirproductos").Enabled)
        Control(Of Button)(formulario, "bt_volverlista").PerformClick()
        ' bt_volverlista returns to the summary grid, which now holds the one saved list.
        Assert.Equal({"Verano"}, Nombres(Control(Of DataGridView)(formulario, "grid_listas"), "Nombre_lista"))
        ' A second list of the same name, made after opening the first, shows its own code.
        Llamar(formulario, "grid_listas_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(0, 0))
        Control(Of Button)(formulario, "bt_volverlista").PerformClick()
        ' After opening list 1 and going back, a new list named Verano with terminal 3 gets code
        ' 2. The shown code and terminal are therefore not left over from the list opened before.
        Control(Of Button)(formulario, "cmdnuevo").PerformClick()
        Control(Of TextBox)(formulario, "Txt_nombrelista").Text = "Verano"
        Control(Of TextBox)(formulario, "txtTerminal").Text = "3"
        Aceptar(formulario)
        Assert.Equal("2", Control(Of Label)(formulario, "lb_codigolista").Text)
        Assert.Equal("3", Control(Of TextBox)(formulario, "txtTerminal").Text)
        formulario.Close()
    End Sub

    <Fact>
    Public Sub AnadeProductosConSuPrecioYRechazaElRepetidoYElGratis()
        Dim con = CrearBD("Lista2.mdb", Productos)
        Dim formulario = Abrir(con)
        CrearVerano(formulario)
        ' bt_anadirproductos is clicked first so that grid_productos holds the two products before
        ' rows are picked.
        Control(Of Button)(formulario, "bt_anadirproductos").PerformClick()
        Assert.Empty(Anadir(formulario, 0, "3.50"))
        ' Agua is refused a second time even with a different price, and its stored price stays
        ' 3.5.
        Assert.Equal({"El producto ya se ha incluido en la lista"}, Anadir(formulario, 0, "4"))
        ' An empty price is refused, yet the same row then succeeds with 2.25, so the refusal
        ' leaves nothing that blocks a retry.
        Assert.Equal({"El producto no tiene precio al ser gratis"}, Anadir(formulario, 1, ""))
        Assert.Empty(Anadir(formulario, 1, "2.25"))
        Assert.Equal(3.5, Valor(con, "SELECT Precio FROM lineas_lista WHERE Codigo_producto = 101 AND Codigo_lista = 1"))
        Dim incluidos = Control(Of DataGridView)(formulario, "grid_productosincluidos")
        ' The included grid lists both names in the order they were added.
        Assert.Equal({"Agua", "Cola"}, incluidos.Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(0).Value)))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub QuitaUnProductoSoloSiSeConfirma()
        ' Seeds list 1 with terminal 2 and two lines for it, Agua and Cola, so that opening the
        ' list fills the included grid with two rows.
        Dim con = CrearBD("Lista3.mdb", Productos & "INSERT INTO listas VALUES (1, 'Verano', '1/1/2026', '1/1/2026', '12/31/2026', '9:00 AM', '11:00 PM', 2);" &
                          "INSERT INTO lineas_lista VALUES (101, 'Agua', 1.5, 1, NULL, 2), (102, 'Cola', 2.5, 1, NULL, 2);")
        Dim formulario = Abrir(con)
        Llamar(formulario, "grid_listas_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(0, 0))
        Dim incluidos = Control(Of DataGridView)(formulario, "grid_productosincluidos")
        incluidos.CurrentCell = incluidos.Rows(0).Cells(0)
        ' The DialogResult passed here is the reply given to the confirmation. No leaves both the
        ' table and the grid untouched, while Yes removes only product 101 from both.
        ConMensajes(Sub() Llamar(formulario, "Grid_productosincluidos_CellDoubleClick", incluidos, New DataGridViewCellEventArgs(0, 0)), DialogResult.No)
        Assert.Equal(2L, Valor(con, "SELECT COUNT(*) FROM lineas_lista"))
        Assert.Equal(2, incluidos.Rows.Count)
        ConMensajes(Sub() Llamar(formulario, "Grid_productosincluidos_CellDoubleClick", incluidos, New DataGridViewCellEventArgs(0, 0)), DialogResult.Yes)
        Assert.Equal(0L, Valor(con, "SELECT COUNT(*) FROM lineas_lista WHERE Codigo_producto = 101"))
        Assert.Equal("Cola", incluidos.Rows.Cast(Of DataGridViewRow).Single().Cells(0).Value)
        formulario.Close()
    End Sub

    <Fact>
    Public Sub EditaUnaListaDelResumenYVuelveAEl()
        ' List 2 has a NULL terminal, which the form shows as "0" when the list is opened.
        Dim con = CrearBD("Lista4.mdb", "INSERT INTO listas VALUES (1, 'Verano', '1/1/2026', '1/1/2026', '12/31/2026', '9:00 AM', '11:00 PM', 2)," &
                          " (2, 'Otoño', '1/1/2026', '1/1/2026', '12/31/2026', '9:00 AM', '11:00 PM', NULL);")
        Dim formulario = Abrir(con)
        Llamar(formulario, "grid_listas_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("Verano", Control(Of TextBox)(formulario, "Txt_nombrelista").Text)
        Assert.Equal("2", Control(Of TextBox)(formulario, "txtTerminal").Text)
        ' The stored "9:00 AM" is shown with seconds, and the save below writes that seconds form
        ' back even though only the name changed.
        Assert.Equal("9:00:00 AM", Control(Of TextBox)(formulario, "DateTimePicker_horadesde").Text)
        Control(Of TextBox)(formulario, "Txt_nombrelista").Text = "Verano 2027"
        Assert.Empty(Aceptar(formulario))
        Assert.Equal("Verano 2027 9:00:00 AM 11:00:00 PM", Valor(con, "SELECT Nombre_lista || ' ' || Hora_desde || ' ' || Hora_hasta FROM listas WHERE Codigo_lista = 1"))
        ' A successful edit returns to panel_listaprecios, so row 1 can be opened next without
        ' clicking bt_volverlista.
        Assert.True(Control(Of Panel)(formulario, "panel_listaprecios").Visible)
        Llamar(formulario, "grid_listas_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("Otoño", Control(Of TextBox)(formulario, "Txt_nombrelista").Text)
        Assert.Equal("0", Control(Of TextBox)(formulario, "txtTerminal").Text)
        formulario.Close()
        ' Once the form is closed, Instance builds a fresh form instead of returning the closed
        ' one.
        Dim nuevo = frmPrincipal.Instance(con, "C", "P1", "cat")
        Assert.NotSame(formulario, nuevo)
        nuevo.Show()
        nuevo.Close()
    End Sub

End Class
