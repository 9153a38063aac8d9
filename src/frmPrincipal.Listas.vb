Imports System.Data.OleDb
Imports UtilidadesNet

Partial Public Class frmPrincipal

    ''' <summary>
    ''' ModoEdicion takes 1 when a new list is started with cmdnuevo, and 2 when a list from the
    ''' overview is opened for editing.
    ''' </summary>
    Const ConstBotonAniadir As Integer = 1
    Const ConstBotonModificar As Integer = 2
    Const NuloTxt As String = ""
    Const Tabla_lista As String = "listas"
    Const Tabla_LP As String = "lineas_lista"

    ''' <summary>The user whose language frmPreciosTipoVenta reads.</summary>
    Public Shared CodUsuario As String = ""

    Dim ModoEdicion As Integer
    Dim LB_Lista As Integer

    ''' <summary>The terminal of the list on screen, typed in txtTerminal.</summary>
    Property Terminal As Integer
        Get
            ' Val reads only the leading number, so "12a" gives 12, and empty or non-numeric text
            ' gives 0.
            Return CInt(Val(txtTerminal.Text))
        End Get
        Set(value As Integer)
            txtTerminal.Text = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' The helpers are built first because lanzarPrincipal uses colorear and redimen, and
    ''' PantallaInicial queries through conexion.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        Me.conexion = conexion
        Cone1 = New ConexionNet(conexion)
        comprobaciones = New ComprobacionesNet
        colorear = New ColorearNet(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        redimen = New RedimensionarNet(conexion, disco, proc)
        disco_traduc = idiomaTrad
        AbroConexionInformes()
        lanzarPrincipal()
        PantallaInicial()
    End Sub

    ''' <summary>Shows the overview of the price lists, as they stand, with Nuevo and Salir; Volver and Cancelar come back to it.</summary>
    Sub PantallaInicial() Handles bt_volverlista.Click, bt_cancelar.Click
        Dim ds As New DataSet
        ' A new DataSet is filled on every call, so returning to the overview reloads the lists
        ' from the database, ordered by code.
        Dim adaptador As New OleDbDataAdapter("SELECT Codigo_lista, Nombre_lista, Fecha_vigencia_desde, Fecha_vigencia_hasta, Terminal FROM " & Tabla_lista & " ORDER BY Codigo_lista", conexion)
        adaptador.Fill(ds, Tabla_lista)
        grid_listas.DataSource = ds.Tables(Tabla_lista)
        Timer_anadirproductos.Enabled = False
        ' Calls the Volver handler directly with no sender to finish setting up the overview
        ' screen.
        Bt_volverlista_Click(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>Opens the list double-clicked in the overview for editing.</summary>
    Private Sub grid_listas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_listas.CellDoubleClick
        ' Header clicks have no row and are ignored. LB_Lista keeps the opened list's code and is
        ' set before cargardatoslista runs.
        If e.RowIndex < 0 Then Exit Sub
        LB_Lista = CInt(grid_listas.Rows(e.RowIndex).Cells("Codigo_lista").Value)
        ModoEdicion = ConstBotonModificar
        grid_productosincluidos.Rows.Clear()
        panel_listaprecios.Visible = False
        Panel_lista.Visible = True
        Panel_lista_producto.Visible = False
        Panel_productosincluidos.Visible = True
        bt_anadirproductos.Visible = True
        bt_aceptar.Visible = True
        bt_volverlista.Visible = True
        cmdnuevo.Visible = False
        bt_salir.Visible = False
        cargardatoslista()
    End Sub

    ''' <summary>Shows the products on sale, with their current price in column 3.</summary>
    Private Sub bt_anadirproductos_Click(sender As Object, e As EventArgs) Handles bt_anadirproductos.Click
        Dim ds As New DataSet
        ' Products marked fuera_venta are left out, and the rest are ordered by name.
        Dim adaptador As New OleDbDataAdapter("SELECT cod_producto, nombre, cod_clase, precio FROM producto WHERE fuera_venta = FALSE ORDER BY nombre", conexion)
        adaptador.Fill(ds, "productos")
        grid_productos.DataSource = ds.Tables("productos")
        Panel_lista_producto.Visible = True
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

End Class
