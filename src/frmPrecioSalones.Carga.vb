' The form fills a product grid, a grid of stored salon prices, a touch panel of product groups
' and a touch panel of salons from the database, and lets an on-screen keyboard type into the
' focused text box. Load creates the shared connection cnn and then calls PantallaInicial, which
' runs the loaders in a fixed order. The group loader ends by rebinding gridProductos and
' origenDatos to the first group's products. Clicking a salon panel records its code in
' codSalonSeleccionado and shows its name.
Imports System.Data.OleDb

Partial Public Class frmPrecioSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies an on-screen key button to the text box held in ct_foco. The button's Tag gives the
    ''' key: "B" means backspace, "S" means space, and a single character is typed as itself.
    ''' Nothing happens when no box has focus.
    ''' </summary>
    Public Sub EscribirTeclado(tecla)
        Dim codigo_tecla As Integer
        If IsNothing(ct_foco) Then
            Exit Sub
        End If
        ' A key pressed while the whole text is selected replaces the text. The caret then moves
        ' to the end, because keys only append or delete at the end.
        If ct_foco.SelectionLength = ct_foco.Text.Length Then
            ct_foco.Text = ""
        End If
        ct_foco.SelectionStart = ct_foco.Text.Length
        Dim controlTeclado As Button
        controlTeclado = tecla

        If controlTeclado.Tag.Length > 1 Or controlTeclado.Tag = "B" Or controlTeclado.Tag = "S" Then
            If controlTeclado.Tag = "B" Then
                codigo_tecla = Keys.Back
            ElseIf controlTeclado.Tag = "S" Then
                codigo_tecla = Keys.Space
            End If
        Else
            Dim letra_pulsada As Char = controlTeclado.Tag
            ' txtDescuento passes the key through textoNumerico with the box and 2, and
            ' ct_buscar_c passes it through textoSoloNumeros. Keys for other boxes are used
            ' unchanged.
            Select Case ct_foco.Name
                Case txtDescuento.Name
                    letra_pulsada = textoNumerico(controlTeclado.Tag, ct_foco, 2)
                Case "ct_buscar_c"
                    letra_pulsada = textoSoloNumeros(controlTeclado.Tag)
            End Select
            ' The character becomes its code and is turned back by Chr further down, so "5" gives
            ' 53 and then "5" again.
            codigo_tecla = Asc(letra_pulsada)
        End If

        ' Errors raised while editing are ignored until On Error GoTo 0 restores normal handling.
        On Error Resume Next
        If ct_foco.ReadOnly = False Then
            ' Backspace removes only the last character, so "12" becomes "1", and it does nothing
            ' on an empty box. The Enter code is never appended. A ReadOnly box is left unchanged.
            If codigo_tecla = Keys.Back And Len(ct_foco.Text) > 0 Then
                ct_foco.Text = ct_foco.Text.Substring(0, Len(ct_foco.Text) - 1)
            ElseIf codigo_tecla <> Keys.Back And codigo_tecla <> Keys.Enter Then
                ct_foco.Text = ct_foco.Text & Chr(codigo_tecla)
            End If
        End If
        On Error GoTo 0
    End Sub
    Private Sub frmPrecioSalones_KeyDown(sender As Object, e As KeyEventArgs)
        ' Keys are suppressed by default and released only when not handled here. This lets F10
        ' and F11 move focus without reaching the focused control.
        e.SuppressKeyPress = True
        ' F10 sends focus to the name search box and F11 to the code search box. Any other key
        ' stays unsuppressed.
        Select Case e.KeyValue
            Case Keys.F10
                ct_buscar_n.Focus()
            Case Keys.F11
                ct_buscar_c.Focus()
            Case Else
                e.SuppressKeyPress = False
        End Select
    End Sub
    Private Sub frmPrecioSalones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection must exist before PantallaInicial, because every loader it calls queries
        ' through cnn.
        cnn = New UtilidadesNet.ConexionNet(conexionMDB)
        ' KeyPreview lets the form see keys before the focused control does, which the manually
        ' attached KeyDown handler needs.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf frmPrecioSalones_KeyDown
        PantallaInicial()
        fr_SeparacionH2.BackColor = clsColor.ObtenerColor_Barras

    End Sub

#Region "---FUNCIONES----"
    Public Sub PantallaInicial()
        lblSalon.Text = ""

        ' Places frGuardar directly below Label12 with a 2-pixel gap, aligned with the left edge
        ' of gridSeleccionados.
        frGuardar.Top = Label12.Top + Label12.Height + 2
        frGuardar.Left = gridSeleccionados.Left
        txtDescuento.Left = Label3.Left + Label3.Width

        ' The group loader runs after the full product load and replaces that grid's data source
        ' with the first group's products.
        cargar_grid_productos()
        cargarseleccionados()
        cargarfamilias()
        cargarsalones()

        For Each colum As DataGridViewColumn In gridSeleccionados.Columns
            ' Centers only the header cells of the CantKg and Cantidad columns.
            If gridSeleccionados.Columns("CantKg").Index = colum.Index Or gridSeleccionados.Columns("Cantidad").Index = colum.Index Then
                colum.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Next
    End Sub
    Private Sub cargar_grid_productos()
        Dim sentencia As String
        ' Lists products that are not withdrawn from sale and whose class is not 7, joined to
        ' their class name.
        sentencia = "SELECT producto.cod_producto,producto.nombre, producto.cod_clase,clase.nombre_clase from producto INNER JOIN clase on producto.cod_clase=clase.cod_Clase Where fuera_venta = FALSE AND producto.cod_clase <>7 order by producto.nombre"

        'ejecutar sentencia
        Dim consulta As New OleDbDataAdapter(sentencia, conexionMDB)
        Dim dc As New DataSet

        dc.Reset()
        consulta.Fill(dc, "productos_salones")

        ' The grid and origenDatos share one DataTable, so both show the same rows.
        gridProductos.DataSource = dc.Tables("productos_salones")
        origenDatos.DataSource = dc.Tables("productos_salones")

        Dim precio As Double
        For Each j As DataGridViewRow In gridProductos.Rows
            ' ObtenerPrecioSalon returns -1 when no price is stored, so only products with a
            ' positive stored price are shaded. A stored price of 0 is not shaded.
            precio = ObtenerPrecioSalon(CStr(j.Cells("cod_producto").Value), "")
            If precio > 0 Then
                j.DefaultCellStyle.BackColor = clsColor.ObtenerColor_Foco
            End If
        Next
    End Sub
    Private Sub cargarseleccionados()
        Dim sentencia As String
        sentencia = "SELECT * FROM precios_salones"

        'ejecutar sentencia
        Dim consulta As DataTableReader
        consulta = cnn.ConsultaBD_DataTableReader(sentencia)

        Dim filas_nuevas As Integer

        ' Adds one grid row per stored price record. The grid is not cleared first, so any
        ' existing rows stay.
        While consulta.Read
            filas_nuevas = gridSeleccionados.Rows.Add()
            gridSeleccionados.Rows(filas_nuevas).Cells("codSeleccionados").Value = consulta("codSeleccionados")
            gridSeleccionados.Rows(filas_nuevas).Cells("familia").Value = consulta("familia")
            gridSeleccionados.Rows(filas_nuevas).Cells("NomSalon").Value = consulta("NomSalon")
            gridSeleccionados.Rows(filas_nuevas).Cells("descuento").Value = consulta("descuento")
            gridSeleccionados.Rows(filas_nuevas).Cells("PrecioSel").Value = consulta("PrecioSel")
            gridSeleccionados.Rows(filas_nuevas).Cells("SalonSel").Value = consulta("SalonSel")
            ' The display name is looked up from the SalonSel value of the record.
            gridSeleccionados.Rows(filas_nuevas).Cells("NombreSel").Value = ObtenerNomSalonPedido(consulta("SalonSel"))
        End While
        consulta.Close()

    End Sub
    ''' <summary>
    ''' Returns the stored salon price for a product code, or -1 when there is no row or the price
    ''' is null. Only the first matching row is read.
    ''' </summary>
    Public Function ObtenerPrecioSalon(ByVal cod As String, salon As String) As Double
        Dim sentencia As String
        Dim precio As Double = -1
        ' Val followed by CLng turns the code into an integer, so "12abc" queries code 12 and a
        ' non-numeric code queries 0.
        sentencia = "SELECT precio_salones from precios_salones where codSeleccionados = " & CLng(Val(cod))
        Dim consulta As DataTableReader

        consulta = cnn.ConsultaBD_DataTableReader(sentencia)

        If consulta.Read Then
            precio = IIf(IsDBNull(consulta("precio_salones")), -1, consulta("precio_salones"))
        End If

        consulta.Close()

        Return precio
    End Function
    Public Sub cargarsalones(Optional simular_click As Boolean = False)

        Dim controles_salones As New List(Of Object)

        Dim sentencia As String
        sentencia = "Select * from salon Order by nombre_salon"

        Dim consulta1 As DataTableReader

        consulta1 = cnn.ConsultaBD_DataTableReader(sentencia)

        Dim BackColor_selecc As Color

        Dim texto As String
        While consulta1.Read

            ' A stored color is read as an integer ARGB value and forced fully opaque. With no
            ' stored color, "#6E90AB" is passed to the Salon as its color text.
            If Not consulta1("color").ToString.Length = 0 Then
                texto = consulta1("color")
                BackColor_selecc = Color.FromArgb(255, Color.FromArgb(texto))
            Else
                texto = "#6E90AB"
            End If
            ' Groups "0" and "1" always use fixed colors, whatever color is stored.
            If consulta1("cod_grupo") = "0" Then
                BackColor_selecc = Color.FromArgb(255, 152, 194, 232)
            End If
            If consulta1("cod_grupo") = "1" Then
                BackColor_selecc = Color.FromArgb(255, 232, 211, 123)
            End If
            Dim s As Salon = New Salon(consulta1.Item("cod_grupo"), consulta1.Item("nombre_salon"), "", consulta1.Item("capacidad"), texto, consulta1.Item("nombre_grupo"), consulta1.Item("seleccionado_t"))

            ' Each salon panel carries its Salon as Valor and gets its own ClickBoton handler
            ' before it is added to the list.
            objPanel_salones = ConstruirObjetoPanel(s, BackColor_selecc, consulta1.Item("nombre_grupo"), consulta1.Item("color_grupo").ToString)
            objPanel_salones.MostrarImagen = False
            AddHandler objPanel_salones.ClickBoton, AddressOf objPanel_salones_Click
            controles_salones.Add(objPanel_salones)

        End While
        consulta1.Close()

        Panel_tactil_salones.ColorActivado = True
        Panel_tactil_salones.MovimientoActivado = False
        Panel_tactil_salones.MostrarLista(controles_salones)
    End Sub
    Public Sub objPanel_salones_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel)
        Dim Objp_salon As PanelTactil2017.ObjetoPanel = contenedor
        ' A click without a panel is ignored. Otherwise the salon's code is converted to Integer
        ' and stored.
        If Not contenedor Is Nothing Then

            Dim salon_pulsado As Salon = Objp_salon.Valor
            codSalonSeleccionado = CInt(salon_pulsado.codigo)

            lblSalon.Text = salon_pulsado.nombre

        End If
    End Sub
    Private Sub cargarfamilias()
        Dim i As Integer = 0
        Dim colorfondo As Color
        Dim controles_panel_familia As New List(Of Object)
        Dim sentencia As String
        sentencia = "SELECT * FROM grupo"
        Dim consulta As DataTableReader

        consulta = cnn.ConsultaBD_DataTableReader(sentencia)

        While consulta.Read

            ' Groups without a stored color cycle through four frame colors by position. For
            ' example, the fifth group (i = 4) gives 4 Mod 4 = 0, which is fr_Zoom4's color.
            If consulta.Item("color").ToString.Length > 0 Then
                colorfondo = Color.FromArgb(255, Color.FromArgb(consulta.Item("color")))
            Else
                colorfondo = devolvercolorfamilia(i Mod 4)
            End If

            Dim f As FamiliaObj = New FamiliaObj(consulta.Item("cod_grupo").ToString, consulta.Item("nombre_grupo").ToString, consulta.Item("color_grupo").ToString, consulta.Item("color").ToString)
            objpanel_Prov = ConstruirObjetoPanel(f, colorfondo, consulta.Item("nombre_grupo"), consulta.Item("color_grupo").ToString)
            objpanel_Prov.Valor = f
            AddHandler objpanel_Prov.ClickBoton, AddressOf botonFamilia_EventoClick

            controles_panel_familia.Add(objpanel_Prov)

            i += 1

        End While
        consulta.Close()

        panelFamilias.MostrarLista(controles_panel_familia)

        ' The first group is preselected: its name is shown and its products are loaded into the
        ' grid.
        If controles_panel_familia.Count > 0 Then
            Dim f As FamiliaObj = CType(controles_panel_familia(0), PanelTactil2017.ObjetoPanel).Valor

            lblFamilia.Text = f.nombre
            lblFamilia.Visible = True

            cargarproductosprimer(f.codigo)
        End If
    End Sub
    Sub cargarproductosprimer(ByVal familia As Integer)

        ' Filters by group and sale status only, so class 7 products are included here, unlike the
        ' full product load.
        Dim s_sql As String = "select producto.cod_producto,producto.nombre,producto.cod_clase,clase.nombre_clase from producto INNER JOIN clase on producto.cod_clase=clase.cod_clase where grupo= " & familia & " and fuera_venta=FALSE order by producto.nombre"
        'ejecutar sentencia
        Dim consulta As New OleDbDataAdapter(s_sql, conexionMDB)
        Dim dc As New DataSet
        dc.Reset()
        consulta.Fill(dc, "productos_salones")
        gridProductos.DataSource = dc.Tables("productos_salones")
        origenDatos.DataSource = dc.Tables("productos_salones")
    End Sub
    Private Function ConstruirObjetoPanel(valor As Object, color_boton As Color, texto As String, Optional imagen As String = "") As Object
        Dim objeto As New PanelTactil2017.ObjetoPanel
        ' The image path is StartupPath joined directly to imagen, so imagen must include its own
        ' leading separator. The image is shown only if the file exists.
        If imagen.Length > 0 Then
            If IO.File.Exists(Application.StartupPath & "" & imagen) Then
                Dim ruta As String = Application.StartupPath & "" & imagen
                objeto.ImagenPictureBox = Image.FromFile(ruta)
                objeto.MostrarImagen = True
            End If
        End If
        objeto.VisibleLabel = False
        objeto.ColorBoton = color_boton
        objeto.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objeto.ColorLetraLabel = lblTitulo.ForeColor
        objeto.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objeto.FuenteTextoBoton = New Font("", 10.0F, FontStyle.Bold)
        objeto.TextoBoton = texto
        objeto.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        objeto.Valor = valor
        Return objeto
    End Function
    ''' <summary>
    ''' Maps 0 to 3 onto the zoom frames in reverse order. Any other value returns the default
    ''' Color.
    ''' </summary>
    Private Function devolvercolorfamilia(numero As Object) As Color
        Dim color_familia As Color
        Select Case numero
            Case 0
                color_familia = fr_Zoom4.BackColor
            Case 1
                color_familia = fr_Zoom3.BackColor
            Case 2
                color_familia = fr_Zoom2.BackColor
            Case 3
                color_familia = fr_Zoom1.BackColor
        End Select
        Return color_familia
    End Function

#End Region
End Class
