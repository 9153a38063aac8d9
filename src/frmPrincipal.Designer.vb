Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkActivarLista As System.Windows.Forms.CheckBox
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button

    Friend WithEvents grid_listas As System.Windows.Forms.DataGridView
    Friend WithEvents grid_productos As System.Windows.Forms.DataGridView
    Friend WithEvents txt_precioactual As System.Windows.Forms.TextBox
    Friend WithEvents txt_nuevoprecio As System.Windows.Forms.TextBox
    Friend WithEvents txtTerminal As System.Windows.Forms.TextBox
    Friend WithEvents lblTerminal As System.Windows.Forms.Label

    ''' <summary>Builds the screen: the overview of lists, the list panel with its product panels, the keypad and the buttons.</summary>
    Private Sub TamañoInicial()
        Me.components = New System.ComponentModel.Container()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_anadirproductos = New System.Windows.Forms.Timer(Me.components)
        Me.panel_listaprecios = New Panel With {.Name = "panel_listaprecios", .Location = New Point(10, 10), .Size = New Size(980, 620)}
        Me.grid_listas = NuevaRejilla("grid_listas", Me.panel_listaprecios, New Rectangle(0, 0, 980, 620))
        Me.Panel_lista = New Panel With {.Name = "Panel_lista", .Location = New Point(10, 10), .Size = New Size(980, 620), .Visible = False}
        Me.Txt_nombrelista = New TextBox With {.Name = "Txt_nombrelista"}
        Me.DateTimePicker_desde = New DateTimePicker With {.Name = "DateTimePicker_desde", .Format = DateTimePickerFormat.Short}
        Me.DateTimePicker_hasta = New DateTimePicker With {.Name = "DateTimePicker_hasta", .Format = DateTimePickerFormat.Short}
        Me.DateTimePicker_horadesde = New TextBox With {.Name = "DateTimePicker_horadesde"}
        Me.DateTimePicker_horahasta = New TextBox With {.Name = "DateTimePicker_horahasta"}
        Me.txtTerminal = New TextBox With {.Name = "txtTerminal"}
        Me.lb_codigolista = New Label With {.Name = "lb_codigolista", .Location = New Point(430, 13), .AutoSize = True}
        Me.lblTerminal = New Label With {.Name = "lblTerminal", .Location = New Point(600, 13), .AutoSize = True, .Visible = False}
        Campo(Me.Panel_lista, "Nombre", Me.Txt_nombrelista, 10, 10, 300)
        Campo(Me.Panel_lista, "Desde", Me.DateTimePicker_desde, 10, 45, 150)
        Campo(Me.Panel_lista, "Hasta", Me.DateTimePicker_hasta, 290, 45, 150)
        Campo(Me.Panel_lista, "Hora desde", Me.DateTimePicker_horadesde, 10, 80, 80)
        Campo(Me.Panel_lista, "Hora hasta", Me.DateTimePicker_horahasta, 290, 80, 80)
        Campo(Me.Panel_lista, "Terminal", Me.txtTerminal, 560, 80, 60)
        Me.Panel_lista.Controls.AddRange(New Control() {Me.lb_codigolista, Me.lblTerminal})
        Me.bt_anadirproductos = New Button With {.Name = "bt_anadirproductos", .Text = "Añadir productos", .Location = New Point(10, 120), .Size = New Size(200, 40), .Visible = False}
        Me.Panel_lista.Controls.Add(Me.bt_anadirproductos)
        Me.Panel_productosincluidos = New Panel With {.Name = "Panel_productosincluidos", .Location = New Point(10, 170), .Size = New Size(470, 440), .Visible = False}
        Me.grid_productosincluidos = NuevaRejilla("grid_productosincluidos", Me.Panel_productosincluidos, New Rectangle(0, 0, 470, 440))
        For Each titulo In {"Descripción", "Precio", "Lista", "Código"}
            Me.grid_productosincluidos.Columns.Add(titulo, titulo)
        Next
        Me.Panel_lista_producto = New Panel With {.Name = "Panel_lista_producto", .Location = New Point(490, 120), .Size = New Size(480, 490), .Visible = False}
        Me.grid_productos = NuevaRejilla("grid_productos", Me.Panel_lista_producto, New Rectangle(0, 0, 480, 250))
        Me.txt_precioactual = New TextBox With {.Name = "txt_precioactual", .ReadOnly = True}
        Me.txt_nuevoprecio = New TextBox With {.Name = "txt_nuevoprecio", .Enabled = False}
        Campo(Me.Panel_lista_producto, "Precio actual", Me.txt_precioactual, 0, 260, 100)
        Campo(Me.Panel_lista_producto, "Nuevo precio", Me.txt_nuevoprecio, 240, 260, 100)
        Me.PanelTeclado = New Panel With {.Name = "PanelTeclado", .Location = New Point(0, 295), .Size = New Size(480, 190)}
        Me.bt_1 = Tecla("bt_1", "1", 0, 0) : Me.bt_2 = Tecla("bt_2", "2", 1, 0) : Me.bt_3 = Tecla("bt_3", "3", 2, 0)
        Me.bt_4 = Tecla("bt_4", "4", 0, 1) : Me.bt_5 = Tecla("bt_5", "5", 1, 1) : Me.bt_6 = Tecla("bt_6", "6", 2, 1)
        Me.bt_7 = Tecla("bt_7", "7", 0, 2) : Me.bt_8 = Tecla("bt_8", "8", 1, 2) : Me.bt_9 = Tecla("bt_9", "9", 2, 2)
        Me.Button11 = Tecla("Button11", ".", 0, 3) : Me.bt_0 = Tecla("bt_0", "0", 1, 3) : Me.bt_ce = Tecla("bt_ce", "False", 2, 3)
        Me.bt_ce.Text = "<-"
        Me.Panel_lista_producto.Controls.Add(Me.PanelTeclado)
        Me.Panel_lista.Controls.AddRange(New Control() {Me.Panel_productosincluidos, Me.Panel_lista_producto})
        Me.cmdnuevo = Boton("cmdnuevo", "Nuevo", 10, True)
        Me.bt_aceptar = Boton("bt_aceptar", "Aceptar", 210, False)
        Me.bt_cancelar = Boton("bt_cancelar", "Cancelar", 410, False)
        Me.bt_volverlista = Boton("bt_volverlista", "Volver", 610, False)
        Me.bt_salir = Boton("bt_salir", "Salir", 810, True)
        Me.ClientSize = New Size(1000, 700)
        Me.Controls.AddRange(New Control() {Me.panel_listaprecios, Me.Panel_lista})
        Me.Name = "frmPrincipal"
        Me.Text = "Nueva lista"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Function NuevaRejilla(nombre As String, contenedor As Control, sitio As Rectangle) As DataGridView
        Dim rejilla As New DataGridView With {.Name = nombre, .Bounds = sitio, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .ReadOnly = True,
            .RowHeadersVisible = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = Color.White,
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        contenedor.Controls.Add(rejilla)
        Return rejilla
    End Function

    Private Sub Campo(contenedor As Control, titulo As String, caja As Control, x As Integer, y As Integer, ancho As Integer)
        contenedor.Controls.Add(New Label With {.Text = titulo, .Location = New Point(x, y + 3), .Size = New Size(95, 20)})
        caja.Location = New Point(x + 100, y)
        caja.Width = ancho
        contenedor.Controls.Add(caja)
    End Sub

    Private Function Tecla(nombre As String, etiqueta As String, columna As Integer, fila As Integer) As Button
        Dim b As New Button With {.Name = nombre, .Text = etiqueta, .Tag = etiqueta, .Location = New Point(columna * 70, fila * 46), .Size = New Size(66, 42), .TabStop = False}
        Me.PanelTeclado.Controls.Add(b)
        Return b
    End Function

    Private Function Boton(nombre As String, texto As String, x As Integer, visible As Boolean) As Button
        Dim b As New Button With {.Name = nombre, .Text = texto, .Location = New Point(x, 640), .Size = New Size(180, 50), .Visible = visible}
        Me.Controls.Add(b)
        Return b
    End Function
End Class
