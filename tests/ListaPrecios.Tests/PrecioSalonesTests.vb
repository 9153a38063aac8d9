Imports Lista_Precios

Public Class PrecioSalonesTests

    ''' <summary>
    ''' Salons are Comedor (1) and Terraza (2). Products 101, 102 and 110 are in group Refrescos,
    ''' and 301, 303 and 901 in group Platos. Ensalada (303) is the only product with 1 in its fifth
    ''' value. The single promocion row prices Cola at 2.5 for salon 2.
    ''' </summary>
    Private Const Datos As String = "INSERT INTO clase VALUES (1, 'Bebidas'), (2, 'Cocina'), (7, 'Interno');" &
        "INSERT INTO grupo VALUES (1, 'Refrescos', '', ''), (3, 'Platos', '', '');" &
        "INSERT INTO producto VALUES (101, 'Agua', 1, 1, 0, 1.2), (102, 'Cola', 1, 1, 0, 2.0), (110, 'Naranjada', 1, 1, 0, 2.1)," &
        " (301, 'Paella', 2, 3, 0, 12.5), (303, 'Ensalada', 2, 3, 1, 7.0), (901, 'Envase', 7, 3, 0, 0.1);" &
        "INSERT INTO salon VALUES (1, 'Comedor', 1, 'Comedor', '', 60, '', '1', 'Comedor', '', 0), (2, 'Terraza', 2, 'Terraza', '', 40, '', '2', 'Terraza', '', 0);" &
        "INSERT INTO promocion VALUES (7, 102, 2.5, 2, 0);"

    Private Shared Function Abrir(con As Object) As frmPrecioSalones
        Dim formulario = frmPrecioSalones.Instance(con, "C", "P1", "cat")
        formulario.Show()
        Return formulario
    End Function

    <Fact>
    Public Sub GuardaElPrecioDeUnProductoEnElSalonElegidoYCancelarNoGuarda()
        Dim con = CrearBD("Salones1.mdb", Datos)
        Dim formulario = Abrir(con)
        Dim seleccionados = Control(Of DataGridView)(formulario, "gridSeleccionados")
        ' The grid starts with the seeded promocion row, shown under its salon name Terraza.
        Assert.Equal({"Terraza"}, Nombres(seleccionados, "NombreSel"))
        ' Pressing the Comedor button on the salon panel chooses that salon, and lblSalon shows
        ' it.
        Pulsar(formulario, "Panel_tactil_salones", "Comedor")
        Assert.Equal("Comedor", Control(Of Label)(formulario, "lblSalon").Text)
        Assert.Empty(ClicProducto(formulario, 0))
        Control(Of TextBox)(formulario, "txtDescuento").Text = "3.75"
        Control(Of Button)(formulario, "cmdContinuar").PerformClick()
        ' Continuar clears the price box without writing. Cancelar then writes nothing either, so
        ' the table still has only the seeded row.
        Assert.Equal("", Control(Of TextBox)(formulario, "txtDescuento").Text)
        Control(Of Button)(formulario, "cmdCancelarDescuento").PerformClick()
        Assert.Equal(1L, Valor(con, "SELECT COUNT(*) FROM promocion"))
        ClicProducto(formulario, 1)
        Control(Of TextBox)(formulario, "txtDescuento").Text = "2"
        Control(Of Button)(formulario, "cmdAceptarDescuento").PerformClick()
        ' After Aceptar the rows, ordered by codPromocion, are the seeded Cola in salon 2, then
        ' Agua at the pending 3.75 and Cola at 2.0, both in salon 1. The kept 3.75 entry is
        ' therefore written by the later Aceptar.
        Assert.Equal("1 102 2.5 2|2 101 3.75 1|3 102 2.0 1", Valor(con, "SELECT group_concat(codPromocion || ' ' || codigoProducto || ' ' || Precio || ' ' || codDetallepromocion, '|') FROM (SELECT * FROM promocion ORDER BY codPromocion)"))
        ' A price with a decimal comma, in a culture that writes it so, is saved too.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is switched only around this save and restored in Finally, so a failure here
        ' cannot leave es-ES set for later tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            ClicProducto(formulario, 2)
            Control(Of TextBox)(formulario, "txtDescuento").Text = "1,5"
            Control(Of Button)(formulario, "cmdAceptarDescuento").PerformClick()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        ' The comma price is found saved for Naranjada (110) in salon 1.
        Assert.Equal(1L, Valor(con, "SELECT COUNT(*) FROM promocion WHERE codigoProducto = 110 AND codDetallepromocion = 1"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub UnPrecioTecleadoOPulsadoEnElTecladoDePantallaSigueSiendoUnNumero()
        Dim formulario = Abrir(CrearBD("Salones8.mdb", Datos))
        Pulsar(formulario, "Panel_tactil_salones", "Comedor")
        ClicProducto(formulario, 0)
        Dim precio = Control(Of TextBox)(formulario, "txtDescuento")
        ' A leading point is dropped, so ".5" gives "5". Appending ".25" then gives "5.25", and
        ' the new grid row (row 1, after the seeded one) takes 5.25 as its price while typing.
        Teclear(precio, ".5")
        Assert.Equal("5", precio.Text)
        Teclear(precio, ".25")
        Assert.Equal("5.25", precio.Text)
        Assert.Equal(5.25, Control(Of DataGridView)(formulario, "gridSeleccionados").Rows(1).Cells("PrecioSel").Value)
        precio.Text = ""
        precio.Focus()
        ' Through the on-screen keys, the leading point is dropped, "A" adds nothing, "1.50" is
        ' built, and the final "7" is refused after two decimals. Borrar then removes the last
        ' character.
        For Each tecla In {".", "A", "1", ".", "5", "0", "7"}
            Control(Of Panel)(formulario, "PanelTeclado").Controls.Cast(Of Button).Single(Function(b) b.Text = tecla).PerformClick()
        Next
        Assert.Equal("1.50", precio.Text)
        Control(Of Panel)(formulario, "PanelTeclado").Controls.Cast(Of Button).Single(Function(b) b.Text = "Borrar").PerformClick()
        Assert.Equal("1.5", precio.Text)
        formulario.Close()
    End Sub

    <Fact>
    Public Sub SinSalonElegidoNoAnadeElProducto()
        Dim formulario = Abrir(CrearBD("Salones2.mdb", Datos))
        ' With no salon chosen the product is refused, and the grid keeps only its seeded row.
        Assert.Equal({"Seleccione primero un salón."}, ClicProducto(formulario, 0))
        Assert.Equal(1, Control(Of DataGridView)(formulario, "gridSeleccionados").Rows.Count)
        formulario.Close()
    End Sub

    <Fact>
    Public Sub ElMismoProductoSoloUnaVezPorSalon()
        Dim formulario = Abrir(CrearBD("Salones3.mdb", Datos))
        Pulsar(formulario, "Panel_tactil_salones", "Terraza")
        ' Cola is already priced for Terraza by the seed, so it is refused there but accepted for
        ' Comedor, giving one row per salon.
        Assert.Equal({"El producto ya tiene precio en ese salón."}, ClicProducto(formulario, 1))
        Pulsar(formulario, "Panel_tactil_salones", "Comedor")
        Assert.Empty(ClicProducto(formulario, 1))
        Assert.Equal({"Terraza", "Comedor"}, Nombres(Control(Of DataGridView)(formulario, "gridSeleccionados"), "NombreSel"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub PulsarUnaFilaSeleccionadaBorraSuPrecio()
        Dim con = CrearBD("Salones4.mdb", Datos & "INSERT INTO promocion VALUES (8, 101, 1.5, 1, 0);")
        Dim formulario = Abrir(con)
        ' Clicking row 0 deletes the seeded Cola price for Terraza. The extra Agua row for salon 1
        ' remains, so the grid shows only Comedor.
        Llamar(formulario, "ELIMINAR_EnlaceProductos", Nothing, New DataGridViewCellEventArgs(0, 0))
        Assert.Equal(101L, Valor(con, "SELECT codigoProducto FROM promocion"))
        Assert.Equal({"Comedor"}, Nombres(Control(Of DataGridView)(formulario, "gridSeleccionados"), "NombreSel"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub UnaFamiliaMuestraSusProductosALaVenta()
        Dim formulario = Abrir(CrearBD("Salones5.mdb", Datos))
        ' Refrescos is the family shown on load. Platos lists Envase and Paella, but not Ensalada
        ' with its fifth value of 1.
        Assert.Equal("Refrescos", Control(Of Label)(formulario, "lblFamilia").Text)
        Pulsar(formulario, "panelFamilias", "Platos")
        Assert.Equal("Platos", Control(Of Label)(formulario, "lblFamilia").Text)
        Assert.Equal({"Envase", "Paella"}, Nombres(Control(Of DataGridView)(formulario, "gridProductos"), "nombre"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub BuscaPorPrincipioDeCodigoAlEscribirYDeNombreConIntro()
        Dim formulario = Abrir(CrearBD("Salones6.mdb", Datos))
        Dim productos = Control(Of DataGridView)(formulario, "gridProductos")
        ' The code box filters as it is typed by code prefix: "10" matches 101 and 102 but not
        ' 110. The name box does not filter until Enter (character 13) is sent, which leaves
        ' Naranjada.
        Control(Of TextBox)(formulario, "ct_buscar_n").Text = "10"
        Assert.Equal({"Agua", "Cola"}, Nombres(productos, "nombre"))
        Dim nombre = Control(Of TextBox)(formulario, "ct_buscar_c")
        nombre.Text = "Na"
        Assert.Equal(2, productos.Rows.Count)
        Llamar(formulario, "ct_buscar_c_KeyPress", nombre, New KeyPressEventArgs(ChrW(13)))
        Assert.Equal({"Naranjada"}, Nombres(productos, "nombre"))
        formulario.Close()
    End Sub

    <Fact>
    Public Sub SalirYVolverAAbrirDaUnaPantallaNueva()
        Dim con = CrearBD("Salones7.mdb", Datos)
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
    Public Sub SinArgumentosLeeDirectoriosEIdiomaYAbre()
        ' Built with no arguments, the form reads disk and processor values from Directorios in
        ' BBDD/Informes.accdb and the language from idiomas in NORVELIN into its fields.
        CrearBD("BBDD/Informes.accdb", "INSERT INTO Directorios VALUES ('D', 'P9');").Close()
        CrearBD("NORVELIN.mdb", Datos & "INSERT INTO idiomas VALUES ('cat', 1, 'es');").Close()
        Dim formulario As New frmPrecioSalones()
        formulario.Show()
        Assert.Equal("D", Control(Of String)(formulario, "disco"))
        Assert.Equal("P9", Control(Of String)(formulario, "procesador"))
        Assert.Equal("es", Control(Of String)(formulario, "txidioma"))
        Assert.Equal("Refrescos", Control(Of Label)(formulario, "lblFamilia").Text)
        formulario.Close()
    End Sub

End Class
