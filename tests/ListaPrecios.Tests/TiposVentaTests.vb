Imports Lista_Precios

Public Class TiposVentaTests

    ''' <summary>
    ''' The families are inserted Comidas first, yet Bebidas is expected on load. Antiguo is the
    ''' only Catalogo row with 1 as its last value. The one saved price is 0.5 for Cerveza (product
    ''' 2) under PARA LLEVAR.
    ''' </summary>
    Private Const Datos As String = "INSERT INTO familias VALUES (2, 'Comidas', 2, '', '', ''), (1, 'Bebidas', 1, '', '', '');" &
        "INSERT INTO Catalogo VALUES (1, 'Agua', 1.2, 1.2, 1.2, 1.2, 1, 1, 0), (2, 'Cerveza', 2.2, 2.4, 2.4, 2.4, 2, 1, 0)," &
        " (3, 'Bocadillo', 4.5, 4.8, 4.8, 4.8, 1, 2, 0), (4, 'Pizza', 9.0, 9.5, 9.5, 9.5, 1, 2, 0), (5, 'Antiguo', 1.0, 1.0, 1.0, 1.0, 1, 2, 1);" &
        "INSERT INTO tiporeserva VALUES ('1', 'LOCAL'), ('0', 'PARA LLEVAR');" &
        "INSERT INTO tiposventaprecios VALUES (1, 2, '0.5', 'PARA LLEVAR');"

    ''' <summary>
    ''' Reads all saved prices, ordered by codigo, as "codigo numero c40 nomsalon" joined with "|".
    ''' The seed alone gives "1 2 0.5 PARA LLEVAR".
    ''' </summary>
    Private Const Guardado As String = "SELECT group_concat(codigo || ' ' || numero || ' ' || c40 || ' ' || nomsalon, '|') FROM (SELECT * FROM tiposventaprecios ORDER BY codigo)"

    Private Shared Function Abrir(con As Object) As frmPreciosTipoVenta
        Dim formulario = frmPreciosTipoVenta.Instance(con, "C", "P1", "es")
        formulario.Show()
        Return formulario
    End Function

    <Fact>
    Public Sub GuardaElImportePorTipoDeVentaYCancelarNoGuarda()
        Dim con = CrearBD("Tipos1.mdb", Datos)
        Dim formulario = Abrir(con)
        Dim seleccionados = Control(Of DataGridView)(formulario, "gridSeleccionados")
        Assert.Equal({"Cerveza"}, Nombres(seleccionados, "Nombre"))
        Assert.Equal({"PARA LLEVAR"}, Nombres(seleccionados, "Nomsalon"))
        ' The salon column shows "Llevar" for the row whose Nomsalon is PARA LLEVAR.
        Assert.Equal({"Llevar"}, Nombres(seleccionados, "salon"))
        Control(Of Button)(formulario, "cmdLLevar").PerformClick()
        ' Choosing a sales type colours its button yellow and puts its name in lblSalon.
        Assert.Equal(Color.Yellow, Control(Of Button)(formulario, "cmdLLevar").BackColor)
        Assert.Equal("PARA LLEVAR", Control(Of Label)(formulario, "lblSalon").Text)
        Assert.Empty(ClicProducto(formulario, 0))
        Control(Of TextBox)(formulario, "txtDescuento").Text = "0.75"
        Control(Of Button)(formulario, "cmdContinuar").PerformClick()
        Assert.Equal("", Control(Of TextBox)(formulario, "txtDescuento").Text)
        Control(Of Button)(formulario, "cmdCancelarDescuento").PerformClick()
        ' Continuar cleared the box and Cancelar wrote nothing, so only the seeded row is present.
        Assert.Equal("1 2 0.5 PARA LLEVAR", Valor(con, Guardado))
        Control(Of Button)(formulario, "cmdLocal").PerformClick()
        ClicProducto(formulario, 0)
        Control(Of TextBox)(formulario, "txtDescuento").Text = "1"
        Control(Of Button)(formulario, "cmdAceptarDescuento").PerformClick()
        ' Aceptar writes the pending 0.75 for Agua under PARA LLEVAR as codigo 2, and then 1 under
        ' LOCAL as codigo 3. The prices read back as typed.
        Assert.Equal("1 2 0.5 PARA LLEVAR|2 1 0.75 PARA LLEVAR|3 1 1 LOCAL", Valor(con, Guardado))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub SinTipoDeVentaElegidoNoAnadeElProducto()
        Dim formulario = Abrir(CrearBD("Tipos2.mdb", Datos))
        ' With no sales type chosen the product is refused, and the grid keeps its one seeded row.
        Assert.Equal({"Seleccione primero un salon por favor."}, ClicProducto(formulario, 0))
        Assert.Equal(1, Control(Of DataGridView)(formulario, "gridSeleccionados").Rows.Count)
        formulario.Close()
    End Sub

    <Fact>
    Public Sub ElMismoProductoSoloUnaVezPorTipoDeVenta()
        Dim formulario = Abrir(CrearBD("Tipos3.mdb", Datos))
        Control(Of Button)(formulario, "cmdLocal").PerformClick()
        Assert.Empty(ClicProducto(formulario, 0))
        ' The same product under the same type is refused. Switching to cmdPedido clears
        ' cmdLocal's yellow and accepts Agua again under PEDIDOS.
        Assert.Equal({"Ya esta dado de alta ese producto en el salon."}, ClicProducto(formulario, 0))
        Control(Of Button)(formulario, "cmdPedido").PerformClick()
        Assert.NotEqual(Color.Yellow, Control(Of Button)(formulario, "cmdLocal").BackColor)
        Assert.Empty(ClicProducto(formulario, 0))
        Assert.Equal({"PARA LLEVAR", "LOCAL", "PEDIDOS"}, Nombres(Control(Of DataGridView)(formulario, "gridSeleccionados"), "Nomsalon"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub PulsarUnaFilaSeleccionadaLaBorra()
        Dim con = CrearBD("Tipos4.mdb", Datos & "INSERT INTO tiposventaprecios VALUES (2, 1, '0.2', 'LOCAL');")
        Dim formulario = Abrir(con)
        Dim seleccionados = Control(Of DataGridView)(formulario, "gridSeleccionados")
        ' The row is located by name rather than by a fixed index. Clicking Cerveza's row deletes
        ' codigo 1 and leaves codigo 2.
        Llamar(formulario, "gridSeleccionados_CellClick", Nothing, New DataGridViewCellEventArgs(0, Nombres(seleccionados, "Nombre").IndexOf("Cerveza")))
        Assert.Equal("2 1 0.2 LOCAL", Valor(con, Guardado))
        Assert.Equal({"Agua"}, Nombres(seleccionados, "Nombre"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub UnaFamiliaMuestraSusProductosNoRetirados()
        Dim formulario = Abrir(CrearBD("Tipos5.mdb", Datos))
        Assert.Equal("Bebidas", Control(Of Label)(formulario, "lblFamilia").Text)
        Pulsar(formulario, "panelFamilias", "Comidas")
        Assert.Equal("Comidas", Control(Of Label)(formulario, "lblFamilia").Text)
        ' Comidas lists Bocadillo and Pizza, but not Antiguo.
        Assert.Equal({"Bocadillo", "Pizza"}, Nombres(Control(Of DataGridView)(formulario, "gridProductos"), "Nombre"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub BuscaPorNombreAlEscribirYPorNumeroConIntro()
        Dim formulario = Abrir(CrearBD("Tipos6.mdb", Datos))
        Dim productos = Control(Of DataGridView)(formulario, "gridProductos")
        Dim nombre = Control(Of TextBox)(formulario, "ct_buscar_n")
        nombre.Focus()
        nombre.Text = "rvex"
        Control(Of Button)(formulario, "Button9").PerformClick() ' the keypad's wide key tagged B: backspace
        Assert.Equal("rve", nombre.Text)
        ' The name box filters while typing, so after the backspace "rve" matches only Cerveza.
        Assert.Equal({"Cerveza"}, Nombres(productos, "Nombre"))
        Dim numero = Control(Of TextBox)(formulario, "ct_buscar_c")
        numero.Text = "1"
        Assert.Equal({"Cerveza"}, Nombres(productos, "Nombre"))
        ' Typing "1" in the number box leaves the list unchanged. Enter then searches by number
        ' and shows Agua, number 1.
        Llamar(formulario, "ct_buscar_c_KeyPress", numero, New KeyPressEventArgs(ChrW(13)))
        Assert.Equal({"Agua"}, Nombres(productos, "Nombre"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub SalirYVolverAAbrirDaUnaPantallaNueva()
        Dim con = CrearBD("Tipos7.mdb", Datos)
        Dim formulario = Abrir(con)
        ' cmdSalirAlta closes the screen, after which Instance returns a new form that is not
        ' disposed.
        Control(Of Button)(formulario, "cmdSalirAlta").PerformClick()
        Dim otra = Abrir(con)
        Assert.NotSame(formulario, otra)
        Assert.False(otra.IsDisposed)
        otra.Close()
    End Sub

    <Fact>
    Public Sub SinArgumentosLeeDatosgYElIdiomaDelUsuarioYAbre()
        CrearBD("basedatos.mdb", "INSERT INTO datosg VALUES ('D', 'P9');").Close()
        ' Built with no arguments, the form takes disk and processor from datosg in basedatos.mdb,
        ' and the language from the usuarios row whose key is frmPrincipal.CodUsuario.
        CrearBD("NORVELIN.mdb", Datos & "INSERT INTO usuarios VALUES ('" & frmPrincipal.CodUsuario & "', 'en');").Close()
        Dim formulario As New frmPreciosTipoVenta()
        formulario.Show()
        Assert.Equal("D", Control(Of String)(formulario, "c_disco"))
        Assert.Equal("P9", Control(Of String)(formulario, "proceso"))
        Assert.Equal("en", Control(Of String)(formulario, "c_idioma"))
        Assert.Equal("Bebidas", Control(Of Label)(formulario, "lblFamilia").Text)
        formulario.Close()
    End Sub

End Class
