Partial Class frmPrecioSalones
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ct_buscar_n As System.Windows.Forms.TextBox
    Friend WithEvents ct_buscar_c As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents frAlta As System.Windows.Forms.Panel
    Friend WithEvents gridProductos As System.Windows.Forms.DataGridView
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codInterno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents seccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gridSeleccionados As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents frGuardar As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelarDescuento As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarDescuento As System.Windows.Forms.Button
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdSalirAlta As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frBusquedas As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents LblInfo_Zoom2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo_bandera As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom1 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom4 As System.Windows.Forms.Label
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel_tactil_salones As PanelTactil2017.PanelTactil
    Friend WithEvents panelFamilias As PanelTactil2017.PanelTactil
    Friend WithEvents lblSalon As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdContinuar As System.Windows.Forms.Button
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button

    Const CADENA_CODIGO As String = "CODIGO"
    Const CADENA_CODIGO_PRODUCTO As String = "cod_producto"
    Const CADENA_COD_PRODUCTO As String = "codSeleccionados"
    Const CADENA_CODIGO_SALON As String = "SalonSel"
    Const CADENA_COD_DETALLE_PROMO As String = "SalonSel"
    Const CADENA_PRECIO As String = "PrecioSel"
    Const CADENA_SALON As String = "NombreSel"
    Const CADENA_DESCONOCIDO As String = "Desconocido"
    Const CADENA_ERROR As String = "Error"
    Const CADENA_CONTADOR As String = "contador"
    Const CADENA_NUM_PROMO As String = "num"
    Const CONS_MAX_NUM_PROMO As String = "SELECT MAX(codPromocion) AS num FROM promocion"
    Const TABLA_PROMOCION As String = "promocion"
    Const Todos As String = ""
    Const ERR_SALON_NO_ELEGIDO As String = "Seleccione primero un salón."
    Const ERR_PROD_EN_OTRO_SALON As String = "El producto ya tiene precio en ese salón."
    Const ERR_DATOS_IRREGULARES As String = "Datos irregulares"
    Const ERR_CAMPOS_VACIOS As String = "Hay campos vacíos."

    Friend WithEvents CantKg As DataGridViewTextBoxColumn
    Friend WithEvents Cantidad As DataGridViewTextBoxColumn

    ''' <summary>Builds the screen: title bar, families, salons, products, the selection with its price panel, search boxes and keypad.</summary>
    Private Sub PreCarga()
        Me.components = New System.ComponentModel.Container()
        Me.fr_cabecera = New Panel With {.Name = "fr_cabecera", .Bounds = New Rectangle(0, 0, 1008, 50)}
        Me.lblTitulo = New Label With {.Name = "lblTitulo", .Text = "Precio por salón", .Font = New Font("Tahoma", 16, FontStyle.Bold), .Bounds = New Rectangle(10, 8, 500, 34)}
        Me.cmd_Ayuda = New Button With {.Name = "cmd_Ayuda", .Text = "Ayuda", .Bounds = New Rectangle(900, 8, 90, 34)}
        Me.fr_SeparacionH2 = New Panel With {.Name = "fr_SeparacionH2", .Bounds = New Rectangle(0, 48, 1008, 2)}
        Me.fr_cabecera.Controls.AddRange(New Control() {Me.lblTitulo, Me.cmd_Ayuda, Me.fr_SeparacionH2})
        Me.fr_Zoom1 = New Button With {.Name = "fr_Zoom1", .BackColor = Color.LightSteelBlue, .Visible = False}
        Me.fr_Zoom2 = New Button With {.Name = "fr_Zoom2", .BackColor = Color.LightGreen, .Visible = False}
        Me.fr_Zoom3 = New Button With {.Name = "fr_Zoom3", .BackColor = Color.Khaki, .Visible = False}
        Me.fr_Zoom4 = New Button With {.Name = "fr_Zoom4", .BackColor = Color.LightSalmon, .Visible = False}
        Me.frAlta = New Panel With {.Name = "frAlta", .Bounds = New Rectangle(0, 50, 1008, 680)}
        Me.lblFamilia = New Label With {.Name = "lblFamilia", .Bounds = New Rectangle(10, 0, 500, 22), .Font = New Font("Tahoma", 11, FontStyle.Bold)}
        Me.panelFamilias = New PanelTactil2017.PanelTactil With {.Name = "panelFamilias", .Bounds = New Rectangle(10, 22, 500, 70), .NumColumnasPanelInterno = 5}
        Me.lblSalon = New Label With {.Name = "lblSalon", .Bounds = New Rectangle(520, 0, 480, 22), .Font = New Font("Tahoma", 11, FontStyle.Bold)}
        Me.Panel_tactil_salones = New PanelTactil2017.PanelTactil With {.Name = "Panel_tactil_salones", .Bounds = New Rectangle(520, 22, 480, 70), .NumColumnasPanelInterno = 5}
        Me.gridProductos = Rejilla("gridProductos", New Rectangle(10, 100, 500, 300))
        Me.gridSeleccionados = Rejilla("gridSeleccionados", New Rectangle(520, 100, 480, 300))
        Me.Label12 = New Label With {.Name = "Label12", .Text = "Precio en el salón elegido", .Bounds = New Rectangle(520, 405, 480, 20)}
        Me.codSeleccionados = Columna("codSeleccionados", "Código", True)
        Me.NomSalon = Columna("NomSalon", "Producto", True)
        Me.descuento = Columna("descuento", "Clase", False)
        Me.familia = Columna("familia", "Familia", True)
        Me.PrecioSel = Columna("PrecioSel", "Precio", True)
        Me.SalonSel = Columna("SalonSel", "Cód. salón", False)
        Me.NombreSel = Columna("NombreSel", "Salón", True)
        Me.CantKg = Columna("CantKg", "CantKg", False)
        Me.Cantidad = Columna("Cantidad", "Cantidad", False)
        Me.frGuardar = New Panel With {.Name = "frGuardar", .Size = New Size(480, 130), .Visible = False}
        Me.frPrecioNuevo = New Panel With {.Name = "frPrecioNuevo", .Bounds = New Rectangle(0, 0, 480, 40), .Visible = False}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Precio", .Bounds = New Rectangle(0, 8, 60, 20)}
        Me.txtDescuento = New TextBox With {.Name = "txtDescuento", .Bounds = New Rectangle(60, 5, 100, 22)}
        Me.cmdContinuar = New Button With {.Name = "cmdContinuar", .Text = "Continuar", .Bounds = New Rectangle(170, 2, 100, 30)}
        Me.frPrecioNuevo.Controls.AddRange(New Control() {Me.Label3, Me.txtDescuento, Me.cmdContinuar})
        Me.cmdAceptarDescuento = New Button With {.Name = "cmdAceptarDescuento", .Text = "Guardar", .Bounds = New Rectangle(0, 50, 230, 50)}
        Me.cmdCancelarDescuento = New Button With {.Name = "cmdCancelarDescuento", .Text = "Cancelar", .Bounds = New Rectangle(240, 50, 230, 50)}
        Me.frGuardar.Controls.AddRange(New Control() {Me.frPrecioNuevo, Me.cmdAceptarDescuento, Me.cmdCancelarDescuento})
        Me.frBusquedas = New Panel With {.Name = "frBusquedas", .Bounds = New Rectangle(10, 410, 500, 60)}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Código (F10)", .Bounds = New Rectangle(0, 5, 90, 20)}
        Me.ct_buscar_n = New TextBox With {.Name = "ct_buscar_n", .Bounds = New Rectangle(95, 2, 150, 22)}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Nombre (F11)", .Bounds = New Rectangle(0, 33, 90, 20)}
        Me.ct_buscar_c = New TextBox With {.Name = "ct_buscar_c", .Bounds = New Rectangle(95, 30, 150, 22)}
        Me.frBusquedas.Controls.AddRange(New Control() {Me.Label8, Me.ct_buscar_n, Me.Label7, Me.ct_buscar_c})
        Me.PanelTeclado = New Panel With {.Name = "PanelTeclado", .Bounds = New Rectangle(10, 475, 500, 190)}
        ' EscribirTeclado reads the tags B and S as backspace and space, so those two letters have no key.
        Dim teclas = "1234567890QWERTYUIOPADFGHJKLÑZXCVNM.BS"
        For i = 0 To teclas.Length - 1
            Dim b As New Button With {.Text = If(teclas(i) = "B"c, "Borrar", If(teclas(i) = "S"c, "Espacio", teclas(i))), .Tag = CStr(teclas(i)),
                .Bounds = New Rectangle((i Mod 10) * 49, (i \ 10) * 46, If(teclas(i) = "S"c, 95, 46), 42), .TabStop = False}
            Me.PanelTeclado.Controls.Add(b)
            AddHandler b.Click, AddressOf cmd_numero_Click
        Next
        Me.cmdSalirAlta = New Button With {.Name = "cmdSalirAlta", .Text = "Salir", .Bounds = New Rectangle(520, 600, 480, 60)}
        Me.frAlta.Controls.AddRange(New Control() {Me.lblFamilia, Me.panelFamilias, Me.lblSalon, Me.Panel_tactil_salones, Me.gridProductos,
            Me.Label12, Me.gridSeleccionados, Me.frGuardar, Me.frBusquedas, Me.PanelTeclado, Me.cmdSalirAlta})
        Me.ClientSize = New Size(1008, 729)
        Me.Controls.AddRange(New Control() {Me.fr_cabecera, Me.frAlta})
        Me.Name = "frmPrecioSalones"
        Me.Text = "Precio por salón"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Function Rejilla(nombre As String, sitio As Rectangle) As DataGridView
        Return New DataGridView With {.Name = nombre, .Bounds = sitio, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = Color.White,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
    End Function

    Private Function Columna(nombre As String, titulo As String, visible As Boolean) As DataGridViewTextBoxColumn
        Dim c As New DataGridViewTextBoxColumn With {.Name = nombre, .HeaderText = titulo, .Visible = visible}
        Me.gridSeleccionados.Columns.Add(c)
        Return c
    End Function
End Class
