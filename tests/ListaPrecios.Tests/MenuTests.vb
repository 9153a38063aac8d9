Imports System.IO
Imports Lista_Precios

Public Class MenuTests

    <Fact>
    Public Sub ElArranqueAbreElMenuConTiposDeVentaEnUnaBaseNorvelin()
        ' Builds the menu with no arguments after making two databases: an ini table holding C and
        ' P1, and a NORVELIN database seeded from principal.sql in Carpeta. The menu opened this
        ' way is expected to show both the sales-type and new-list buttons.
        CrearBD("Cal.mdb", "INSERT INTO ini VALUES ('C', 'P1');").Close()
        CrearBD("NORVELIN.mdb", File.ReadAllText(Path.Combine(Carpeta, "principal.sql"))).Close()
        Dim menu As New frmSelAccion()
        menu.Show()
        Assert.Equal("Listas de precios", Control(Of Label)(menu, "Label3").Text)
        Assert.True(Control(Of Button)(menu, "cmdTipoventa").Visible)
        Assert.True(Control(Of Button)(menu, "cmdNuevaLista").Visible)
        menu.Close()
    End Sub

    <Fact>
    Public Sub UnProgramaLlamanteAbreElMenuConSuTituloYUnaSolaVez()
        ' A menu from Instance shows the caller's title and hides cmdTipoventa. Instance hands
        ' back the same open form until bt_salir is clicked, and only after that does it build a
        ' new one.
        Dim con = CrearBD("OTRA.mdb")
        Dim menu = frmSelAccion.Instance(con, "C", "P1", "cat", "Mi título")
        menu.Show()
        Assert.Equal("Mi título", Control(Of Label)(menu, "lblTitulo").Text)
        Assert.False(Control(Of Button)(menu, "cmdTipoventa").Visible)
        Assert.Same(menu, frmSelAccion.Instance(con, "C", "P1", "cat"))
        Control(Of Button)(menu, "bt_salir").PerformClick()
        Dim nuevo = frmSelAccion.Instance(con, "C", "P1", "cat")
        Assert.NotSame(menu, nuevo)
        nuevo.Close()
    End Sub

End Class
