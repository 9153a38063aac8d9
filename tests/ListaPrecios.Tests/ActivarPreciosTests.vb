Imports System.Globalization
Imports Lista_Precios

''' <summary>
''' Each test builds a new SQLite file through CrearBD, opens the form through
''' frmActivarPrecios.Instance, drives it by reflection and checks the grid and precio_activado.
''' </summary>
Public Class ActivarPreciosTests

    ''' <summary>
    ''' Gives month-first text in the invariant culture, whatever the machine's culture: Dia(-1) is
    ''' yesterday and Dia(1) is tomorrow.
    ''' </summary>
    Private Shared Function Dia(dias As Integer) As String
        Return Date.Today.AddDays(dias).ToString("M/d/yyyy", CultureInfo.InvariantCulture)
    End Function

    ' One list, code 1, with the given dates and hours, two products, and precio_activado's one row.
    Private Shared Function Abrir(desde As Integer, hasta As Integer, horaDesde As String, horaHasta As String, activa As String) As Object
        ' List 2 (Otoño) covers five days either side, all day, with no products, so only list 1
        ' varies. activa is pasted into the SQL as it stands, so callers pass NULL or a list code.
        Dim con = CrearBD("Activar.mdb",
            "INSERT INTO listas VALUES (1, 'Verano', '" & Dia(-10) & "', '" & Dia(desde) & "', '" & Dia(hasta) & "', '" & horaDesde & "', '" & horaHasta & "', 1);" &
            "INSERT INTO listas VALUES (2, 'Otoño', '" & Dia(-10) & "', '" & Dia(-5) & "', '" & Dia(5) & "', '12:00:00 AM', '11:59:00 PM', 1);" &
            "INSERT INTO lineas_lista VALUES (101, 'Agua', 1.1, 1, NULL, 1), (102, 'Cola', 1.9, 1, NULL, 1);" &
            "INSERT INTO precio_activado VALUES (" & activa & ");")
        Return con
    End Function

    ''' <summary>
    ''' Clicks column 0 of row fila by calling the grid's CellClick handler with the grid as sender.
    ''' Any message box it opens is answered with OK, and the boxes' texts are returned.
    ''' </summary>
    Private Shared Function Pulsar(formulario As frmActivarPrecios, fila As Integer) As List(Of String)
        Return ConMensajes(Sub() Llamar(formulario, "grid_lista_precios_CellClick", Control(Of DataGridView)(formulario, "grid_lista_precios"), New DataGridViewCellEventArgs(0, fila)))
    End Function

    <Fact>
    Public Sub ListaLasListasDeNuevaListaConSuNumeroDeProductos()
        Dim formulario = frmActivarPrecios.Instance(Abrir(-1, 1, "12:00:00 AM", "11:59:00 PM", "NULL"), "C", "P1", "")
        formulario.Show()
        Dim rejilla = Control(Of DataGridView)(formulario, "grid_lista_precios")
        ' Otoño is row 0 and Verano (list 1) is row 1, which is why the other tests click row 1.
        Assert.Equal(2, rejilla.Rows.Count)
        Assert.Equal("Otoño", rejilla.Rows(0).Cells("nombre").Value)
        ' Mono.Data.Sqlite reads integers as Long, and Consultar gives the column that type when
        ' every value shares it, so the expected values are 0L and 2L.
        Assert.Equal(0L, rejilla.Rows(0).Cells("numProd").Value)
        Assert.Equal(2L, rejilla.Rows(1).Cells("numProd").Value)
        ' Dia stored the start date month-first, but the grid must show it day-first with two
        ' digits.
        Assert.Equal(Date.Today.AddDays(-1).ToString("dd/MM/yyyy"), rejilla.Rows(1).Cells("desde").Value)
        ' Closed from the window's close box, not Salir: the next call builds a new form.
        formulario.Close()
        ' This file has only the schema; what is checked is that Instance returns a form that is
        ' not disposed.
        Dim otra = frmActivarPrecios.Instance(CrearBD("Activar2.mdb"), "C", "P1", "")
        Assert.False(otra.IsDisposed)
        otra.Show()
        Control(Of Button)(otra, "bt_salir").PerformClick()
    End Sub

    <Fact>
    Public Sub ActivaUnaListaVigenteYLaGuarda()
        Dim con = Abrir(-1, 1, "12:00:00 AM", "11:59:00 PM", "NULL")
        Dim formulario = frmActivarPrecios.Instance(con, "C", "P1", "")
        formulario.Show()
        ' Clicking the list that is in range must show one message, store code 1 and close the
        ' form; a new form then shows row 1 as active.
        Assert.Equal({"Tarifa activada."}, Pulsar(formulario, 1))
        Assert.Equal(1L, Valor(con, "SELECT CodigoPrecio FROM precio_activado"))
        Assert.True(formulario.IsDisposed)
        Dim otra = frmActivarPrecios.Instance(con, "C", "P1", "")
        otra.Show()
        Assert.Equal(1, Control(Of DataGridView)(otra, "grid_lista_precios").Rows(1).Cells("activa").Value)
        Control(Of Button)(otra, "bt_salir").PerformClick()
    End Sub

    <Theory>
    <InlineData(1, 5, "12:00:00 AM", "11:59:00 PM")>
    <InlineData(-1, 1, "12:00:00 AM", "12:00:00 AM")>
    Public Sub NoActivaUnaListaFueraDeSusFechasOHoras(desde As Integer, hasta As Integer, horaDesde As String, horaHasta As String)
        Dim con = Abrir(desde, hasta, horaDesde, horaHasta, "NULL")
        Dim formulario = frmActivarPrecios.Instance(con, "C", "P1", "")
        formulario.Show()
        Assert.Empty(Pulsar(formulario, 1))
        Assert.True(Control(Of Label)(formulario, "lblFueraRango").Visible)
        ' Valor gives DBNull.Value for a null column; it gives Nothing only when there is no row.
        Assert.IsType(Of DBNull)(Valor(con, "SELECT CodigoPrecio FROM precio_activado"))
        Control(Of Button)(formulario, "bt_salir").PerformClick()
    End Sub

    <Fact>
    Public Sub PulsarLaListaActivaLaDesactiva()
        ' Verano starts out active, so clicking it must clear the stored code and set activa to 0
        ' on every row.
        Dim con = Abrir(-1, 1, "12:00:00 AM", "11:59:00 PM", "1")
        Dim formulario = frmActivarPrecios.Instance(con, "C", "P1", "")
        formulario.Show()
        Dim rejilla = Control(Of DataGridView)(formulario, "grid_lista_precios")
        Assert.Equal(1, rejilla.Rows(1).Cells("activa").Value)
        Pulsar(formulario, 1)
        Assert.IsType(Of DBNull)(Valor(con, "SELECT CodigoPrecio FROM precio_activado"))
        Assert.All(rejilla.Rows.Cast(Of DataGridViewRow), Sub(f) Assert.Equal(0, f.Cells("activa").Value))
        Control(Of Button)(formulario, "bt_salir").PerformClick()
    End Sub

End Class
