' Fills the price-by-sale-type form: on load it shows catalogue articles in gridProductos, fills
' gridSeleccionados with article-to-sale-type links, and builds a touch panel of family buttons
' whose first family then narrows gridProductos. Product rows with a positive Ofertraf price are
' shaded with the focus colour. An on-screen keyboard types into whichever box cajaActiva holds,
' filtering characters for the discount and code-search boxes. Cone1 must exist before
' PantallaInicial runs, because the selected-article, price and family loaders all query through
' it.
Imports System.Data.OleDb
Imports Lista_Precios.frmPrecioSalones

Partial Public Class frmPreciosTipoVenta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button's Tag picks the key: "B" is backspace, "I" a space, and a single-character tag is
    ''' typed after the filter for the active box.
    ''' </summary>
    Public Sub EscribirTeclado(tecla As Object)
        Dim car As Integer
        If cajaActiva IsNot Nothing Then
            ' A box whose whole text is selected is cleared, so the key replaces the text instead
            ' of being appended; the caret then goes to the end.
            If cajaActiva.SelectionLength = cajaActiva.Text.Length Then
                cajaActiva.Text = ""
            End If
            cajaActiva.SelectionStart = cajaActiva.Text.Length
            Dim boton As Button = tecla

            If boton.Tag.Length > 1 Or boton.Tag = "B" Or boton.Tag = "I" Then
                If boton.Tag = "B" Then
                    car = Keys.Back
                Else
                    If boton.Tag = "I" Then
                        car = Keys.Space
                    End If
                End If
            Else
                Dim c As Char = boton.Tag
                ' txtDescuento passes the character through comprobaciones.textoNumerico with the
                ' box and 2, and ct_buscar_c through textoSoloNumeros; other boxes take it
                ' unchanged. The filtered character's code becomes car.
                Select Case cajaActiva.Name
                    Case txtDescuento.Name
                        c = comprobaciones.textoNumerico(boton.Tag, cajaActiva, 2)
                    Case ct_buscar_c.Name
                        c = comprobaciones.textoSoloNumeros(boton.Tag)
                End Select
                car = Asc(c)
            End If
            On Error Resume Next
            ' Read-only boxes stay unchanged. Backspace drops the last character, e.g. "12"
            ' becomes "1", and does nothing on an empty box; Enter is not appended.
            If Not cajaActiva.ReadOnly Then
                If car = Keys.Back And Len(cajaActiva.Text) > 0 Then
                    cajaActiva.Text = cajaActiva.Text.Substring(0, Len(cajaActiva.Text) - 1)
                Else
                    If car <> Keys.Back And car <> Keys.Enter Then
                        cajaActiva.Text = cajaActiva.Text & Chr(car)
                    End If
                End If
            End If
            On Error GoTo 0
        End If
    End Sub

    ''' <summary>
    ''' F10 focuses ct_buscar_n and F11 focuses ct_buscar_c, and both keys are swallowed; every
    ''' other key passes on because SuppressKeyPress is set back to False.
    ''' </summary>
    Private Sub frmPreciosTipoVenta_KeyDown(sender As Object, e As KeyEventArgs)
        e.SuppressKeyPress = True
        Select Case e.KeyValue

            Case Keys.F10
                ct_buscar_n.Focus()
            Case Keys.F11
                ct_buscar_c.Focus()
            Case Else
                e.SuppressKeyPress = False

        End Select
    End Sub

    Private Sub frmPreciosTipoVenta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cone1 is created first because mostrarSeleccionados, ObtenerPrecioSalon and
        ' CargarFamilias, all reached from PantallaInicial, read through it.
        Cone1 = New UtilidadesNet.ConexionNet(conexion)
        Me.KeyPreview = True
        ' KeyPreview lets this handler see keys before the focused control does, which is what
        ' makes F10 and F11 work from any box.
        AddHandler Me.KeyDown, AddressOf frmPreciosTipoVenta_KeyDown

        PantallaInicial()
        fr_SeparacionH2.BackColor = clr.ObtenerColor_Barras
    End Sub

    Public Sub PantallaInicial()
        lblSalon.Text = ""
        ' frGuardar goes two pixels below Label12, lined up with gridSeleccionados, and
        ' txtDescuento sits just right of Label3.
        frGuardar.Top = Label12.Top + Label12.Height + 2
        frGuardar.Left = gridSeleccionados.Left
        txtDescuento.Left = Label3.Left + Label3.Width

        mostrarPrecios()
        mostrarSeleccionados()
        CargarFamilias()

        ' Only the Precio and TipoVentaSel headers are centred.
        For Each columna As DataGridViewColumn In gridSeleccionados.Columns
            If gridSeleccionados.Columns(Precio.Name).Index = columna.Index Or gridSeleccionados.Columns(TipoVentaSel.Name).Index = columna.Index Then
                columna.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Next
    End Sub

    Private Sub mostrarPrecios()
        ' Left joins keep articles that lack a VAT type or family; only rows with Estado false are
        ' loaded, ordered by family name and then description. The same table feeds gridProductos
        ' and _oBind.
        Dim str = "Select c.COdigo, c.Descripcion, " + " c.Pr_1 as Precio1, c.Pr_2 as Precio2, Pr_3 as Precio3,pr_4, " + " c.TipoIva, ti.tipoiva, ti.iva, f.nombre nomFamilia, f.codigo" +
            " From (Catalogo c left Join tiposiva ti on ti.tipoiva=c.TipoIva) left join familias f on f.codigo=c.familia Where C.Estado=false " + " Order by  F.NOmbre, C.descripcion"
        Dim ds As New DataSet
        Dim das As New OleDbDataAdapter(str, conexion)

        ds.Reset()
        das.Fill(ds, "articulos")
        gridProductos.DataSource = ds.Tables("articulos")
        _oBind.DataSource = ds.Tables("articulos")
        ' Runs one Ofertraf lookup per row. A row is shaded only when the result is above zero, so
        ' a missing row or a null pre1, both returned as -1, leaves it plain.
        For Each fil As DataGridViewRow In gridProductos.Rows
            If ObtenerPrecioSalon(fil.Cells("codigo").Value, "") > 0.0 Then
                fil.DefaultCellStyle.BackColor = clr.ObtenerColor_Foco
            End If
        Next

    End Sub

    Private Sub mostrarSeleccionados()
        ' Inner joins keep only articles linked to an existing tiporeserva, one row per link, so
        ' an article with several sale types appears several times.
        Dim str = "Select C.codigo,c.Descripcion as Nombre, c.Pr_1 as Precio,c.pr_2 as Precio2, c.pr_3 as Precio3,pr_4, c.familia, at.c40 as descuento, t.nombre as Nomsalon, t.cod as salon " +
         " from catalogo c " +
         " inner join articulostipoventa at on at.codigoart=c.codigo " +
         " inner join tiporeserva t on t.cod=at.codigo_tipventa " +
         " where c.estado=false"
        Dim dt = Cone1.ConsultaBD_DataTableReader(str)
        Dim fila As Integer
        While dt.Read
            fila = gridSeleccionados.Rows.Add
            ' Each cell reads the reader column named like the grid column, so column Name values
            ' must match the query aliases, such as Precio and descuento.
            gridSeleccionados.Rows(fila).Cells(Precio.Name).Value = dt(Precio.Name)
            gridSeleccionados.Rows(fila).Cells(codSeleccionados.Name).Value = dt(codSeleccionados.Name)
            gridSeleccionados.Rows(fila).Cells(nombre.Name).Value = dt(nombre.Name)
            gridSeleccionados.Rows(fila).Cells(familia.Name).Value = dt(familia.Name)
            gridSeleccionados.Rows(fila).Cells(descuento.Name).Value = dt(descuento.Name)
            gridSeleccionados.Rows(fila).Cells(NomTipoVenta.Name).Value = dt(NomTipoVenta.Name)
            gridSeleccionados.Rows(fila).Cells(TipoVentaSel.Name).Value = descuentoString(dt(TipoVentaSel.Name))

        End While
        dt.Close()
    End Sub

    ''' <summary>
    ''' Turns codes "0" to "3" into display text; any other value gives an empty string.
    ''' </summary>
    Private Function descuentoString(tipo As Object) As String
        Dim descuentoNom As String = ""
        Select Case tipo
            Case "0"
                descuentoNom = "Llevar"
            Case "1"
                descuentoNom = "Servir"
            Case "2"
                descuentoNom = "Reparto pediente"
            Case "3"
                descuentoNom = "Reparto"
        End Select
        Return descuentoNom
    End Function

    ''' <summary>
    ''' Returns -1 when cod is not a whole number, in which case no query is built, when Ofertraf
    ''' has no row for it, or when pre1 is null. Otherwise it returns pre1 from the first matching
    ''' row.
    ''' </summary>
    Public Function ObtenerPrecioSalon(cod As String, salon As String) As Double
        Dim pre As Double = -1.0
        Dim codNum As Long
        If Not Long.TryParse(cod, codNum) Then
            Return pre
        End If
        Dim str As String = "Select * From Ofertraf where codigoart=" + cod

        Dim dt = Cone1.ConsultaBD_DataTableReader(str)
        If dt.Read Then

            pre = IIf(IsDBNull(dt("pre1")), -1, dt("pre1"))

        End If
        dt.Close()
        Return pre
    End Function

    Public Sub objPanel_salones_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel)
        Dim obj As PanelTactil2017.ObjetoPanel = contenedor
        ' A click with no container is ignored. Otherwise the salon code is stored in salon_actual
        ' and its name is shown.
        If contenedor IsNot Nothing Then
            Dim objet As Salon = obj.Valor
            salon_actual = objet.codigo
            lblSalon.Text = objet.nombre

        End If
    End Sub

    Private Sub CargarFamilias()
        Dim colorBoton As Color
        Dim contador As Integer = 0
        Dim lista As New List(Of Object)
        Dim dt = Cone1.ConsultaBD_DataTableReader("Select * From familias Order By orden Asc")
        While dt.Read
            ' A non-empty color field is read as an integer with alpha forced to 255. Otherwise
            ' colours cycle through four frames by position: the sixth family (contador 5) gets
            ' index 1, which is fr_Zoom3's colour.
            If dt("color").ToString().Length > 0 Then
                colorBoton = Color.FromArgb(255, Color.FromArgb(CInt(dt("color"))))
            Else
                Dim indice As Integer = contador Mod 4
                colorBoton = ObtenerColor(indice)
            End If
            Dim objeto As New FamiliaObj(dt("codigo").ToString(), dt("nombre").ToString(), dt("bmp").ToString(), dt("teclado").ToString())
            objpanel_Prov = BotonPanel(objeto, colorBoton, dt("nombre"), dt("bmp").ToString())
            objpanel_Prov.Valor = objeto
            ' Each button carries its FamiliaObj in Valor and sends clicks to
            ' objpanel_Familia_ClickBoton.
            AddHandler objpanel_Prov.ClickBoton, AddressOf objpanel_Familia_ClickBoton

            lista.Add(objpanel_Prov)
            contador += 1
        End While
        panelFamilias.MostrarLista(lista)
        ' The first family by orden is labelled and its products replace the list from
        ' mostrarPrecios, this time without the Ofertraf shading.
        If lista.Count > 0 Then
            Dim primera As FamiliaObj = CType(lista(0), PanelTactil2017.ObjetoPanel).Valor
            lblFamilia.Text = primera.nombre
            lblFamilia.Visible = True
            cargarproductosprimer(CInt(primera.codigo))
        End If

    End Sub

    Public Sub cargarproductosprimer(familia As Integer)
        ' Takes the same article columns as mostrarPrecios, without the family fields, for one
        ' family ordered by code.
        Dim str As String = "Select c.Codigo, c.Descripcion, c.PR_1 as Precio1,c.Pr_2 as Precio2, c.pr_3 as Precio3,pr_4, c.TipoIva, ti.tipoiva, ti.iva From (Catalogo c left Join tiposiva ti on ti.tipoiva=c.TipoIva) " +
    " Where C.Estado=false and C.Familia =" & familia & " Order by  C.codigo"
        Dim ds As New DataSet
        Dim das As New OleDbDataAdapter(str, conexion)
        ds.Reset()

        das.Fill(ds, "articulos")
        gridProductos.DataSource = ds.Tables("articulos")
        _oBind.DataSource = ds.Tables("articulos")

    End Sub

    ''' <summary>
    ''' An image is loaded only when imagen names a file that exists in the Imagenes folder under
    ''' the startup path. The text is drawn on the button in bold Tahoma 10 with lblTitulo's colour,
    ''' and the panel is anchored on all four sides.
    ''' </summary>
    Private Function BotonPanel(valor As Object,
                            colorFondo As Color,
                            texto As String,
                            Optional imagen As String = "") As Object
        Dim panel As New PanelTactil2017.ObjetoPanel
        If imagen.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath + "\Imagenes\" + imagen) Then
                Dim ruta As String = Application.StartupPath + "\Imagenes\" + imagen
                panel.ImagenPictureBox = Image.FromFile(ruta)
                panel.MostrarImagen = True
            End If
        End If
        panel.VisibleLabel = False
        panel.ColorBoton = colorFondo
        panel.AlineacionTextoLabel = System.Drawing.ContentAlignment.MiddleCenter
        panel.ColorLetraLabel = lblTitulo.ForeColor
        panel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        panel.FuenteTextoBoton = New Font("Tahoma", 10, FontStyle.Bold)
        panel.TextoBoton = texto
        panel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        panel.Valor = valor
        Return panel
    End Function

    ''' <summary>
    ''' Indices 0 to 3 map to fr_Zoom4 down to fr_Zoom1; any other index returns the default Color.
    ''' </summary>
    Private Function ObtenerColor(indice As Object) As Color
        Dim res As Color

        Select Case indice
            Case 0 : res = fr_Zoom4.BackColor
            Case 1 : res = fr_Zoom3.BackColor
            Case 2 : res = fr_Zoom2.BackColor
            Case 3 : res = fr_Zoom1.BackColor
            Case Else
        End Select

        Return res

    End Function

End Class
