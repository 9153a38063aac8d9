Imports System.Data.OleDb
Imports System.IO
Imports UtilidadesNet

Partial Public Class frmPreciosTipoVenta
    Inherits System.Windows.Forms.Form

    '************************************************************************************************
    'TITULO:       	AdoNetPlantillaCRUD
    'DESCRIPCION:  	Plantilla de formulario para Creación, Lectura, Edición, Borrado (CRUD)
    '
    '      			Esta plantilla recoge las principales funcionalidades que se basan en :
    '						- Estructura del formulario
    '						- Espacios de nombres del proyecto
    '						- Variables para conexión a la base de datos
    '             - Variables para los controles Listview, DataGridView, ComboBox, etc...
    '             - Plantilla completa de la interfaz de usuario
    '             - Clase de tipo BindingSource para el vínculo con la base de datos
    '				
    'REQUISITOS:   	- Se necesita que el proyecto contenga un archivo con el nombre "p_publicas.vb"
    '								el cual debe tener variables publicas para la correcta conexión a la
    '								base de datos.
    '             - Los controles usados en el formulario deben indicarse con el prefijo a nivel privado,
    '								es decir, para los TextBox el prefijo "txtpri_", para los labels "lblpri_"
    '								y para los DateTimePicker "Dtppri_"
    '

    '************************************************************************************************

#Region "Variables Privadas"

    '*****************************************************************************
    'Bloque de variables privadas
    '
    Private conex_Informes As OleDbConnection
    'Siempre se necesita una variable RedimensionarNet y ColorearNet
    Private nrm As RedimensionarNet
    Private clr As ColorearNet
    Private c_disco As String
    Dim proceso As String
    'Variables para guardar el alto y ancho iniciales del formulario padre
    Private Anchura As Double
    Private Altura As Double
    Private c_idioma As String
    Private proyectoAbierto As String
    Private _bd As String
    Dim Traducir As IdiomasNet
    Private color_objetivo As System.Drawing.Color
#End Region

#Region "Variables Publicas ByVal"

    Private Shared _instance As frmPreciosTipoVenta
#End Region

    'Requerido por el Diseñador de Windows Forms

#Region "Variables ComprobacionesNet"
    '
    Private comprobaciones As New ComprobacionesNet
    Private hayCambios As Boolean = False
    Private indiceActual As Integer = -1
    Private c_cn As ConexionNet
#End Region

#Region "Variables Del Bindingsource y las que lo acompañan"
    Private _oBind As New BindingSource
#End Region

#Region "Constructor"

    '*******************************************************************************
    'Bloque del Constructor
    '
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        '
        Me.conexion = conexion
        ' c_cn wraps the caller's connection. This form does not open that connection.
        Me.c_cn = New ConexionNet(Me.conexion)
        Me.c_disco = disco
        Me.proceso = proc
        ' The colour key is the assembly name plus the form's full type name.
        Me.clr = New ColorearNet(Me.conexion, Me.c_disco, Me.proceso, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name + "." + Me.GetType().ToString())

        Me.nrm = New RedimensionarNet(Me.conexion, Me.c_disco, Me.proceso)
        Me.c_idioma = idiomaTrad
        Me.proyectoAbierto = Me.c_disco & Me.proceso
        AbroConexionInformes()
        ' This needs Me.conexion set first, since the name comes from its DataSource.
        _bd = obtenerNombreBD()
        '
        Call lanzarPrincipal()
    End Sub
    '
    Public Sub New()
        '
        Call Me.ObtenerDisco_Procesador(Me.c_disco, Me.proceso)
        Me.c_cn = ConexionNet.AbrirConexion
        Me.conexion = Me.c_cn._conexion
        ' c_disco and proceso must already be filled by ObtenerDisco_Procesador, because nrm and
        ' clr receive them here.
        Me.nrm = New RedimensionarNet(Me.conexion, Me.c_disco, Me.proceso)
        Me.clr = New ColorearNet(Me.conexion, Me.c_disco, Me.proceso, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name + "." + Me.GetType().ToString())
        Me.proyectoAbierto = Me.c_disco & Me.proceso
        AbroConexionInformes()
        _bd = obtenerNombreBD()
        ' "es" stays when the user row is missing or ICONO is null.
        Me.c_idioma = "es"
        Dim dr_usu As DataTableReader
        dr_usu = Me.c_cn.ConsultaBD_DataTableReader("select * from usuarios where CODIGO  = '" & frmPrincipal.CodUsuario & "'")
        If dr_usu.Read Then
            ' ICONO holds the language code. A DBNull value falls back to "es".
            Me.c_idioma = IIf(IsDBNull(dr_usu.Item("ICONO")), "es", dr_usu.Item("ICONO"))
        End If
        Call lanzarPrincipal()
    End Sub
    '
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPreciosTipoVenta
        Get
            ' Only the first call's arguments are used. Later calls return the same window and
            ' ignore conexion, disco, proc and idiomaTrad.
            If _instance Is Nothing Then
                _instance = New frmPreciosTipoVenta(conexion, disco, proc, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property
    '
    Public Sub lanzarPrincipal()

        'funcion que lanza la funcionalidad cuando se ejecuta el formulario
        'por eso a de llevar esta funcion algunas variables publicas

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        'para colorear controles
        Call clr.ColorearFormulario(Me)
        'para redimensionar el formulario
        Call nrm.ObtenerDimensiones(Anchura, Altura)
        ' The resize uses the Anchura and Altura values as they stand after ObtenerDimensiones.
        Call nrm.CambiarTamaño(Me, Me.Width, Me.Height, Anchura, Altura, True)
        'Guardamos el ancho y alto iniciales del formulario
        Me.Anchura = Me.Width
        ' From here on, Anchura and Altura hold the size after resizing, not the values passed to
        ' CambiarTamaño.
        Me.Altura = Me.Height
        '
        'Si existe el archivo de traducción para el formulario, y esta declarado ese vector, lo aplicamos
        Call Me.ConfiguraFormulario()
        ' color_objetivo gets the same value as color_letra.
        Me.color_objetivo = clr.Obtenercolorletra
        'asocio los colores a variables publicas
        Me.color_padre = clr.ObtenercolorHijo
        Me.color_resalto = clr.ObtenerColor_Resalto
        Me.color_boton = clr.ObtenercolorFondoBoton
        Me.color_marcoboton = clr.ObtenerColor_MarcoBoton
        Me.color_hijo = clr.ObtenercolorHijo
        Me.color_letra = clr.Obtenercolorletra
        Me.color_cajatexto = clr.ObtenercolorTextBox
        Me.color_foco = clr.ObtenerColor_Foco
        Me.color_nieto = clr.ObtenercolorNieto
        Me.color_linea = clr.ObtenerColor_Barras
        '
    End Sub
    '
    Private Sub ConfiguraFormulario()
        ' Designer texts are in Spanish, so translation only runs for other languages.
        If Me.c_idioma <> "es" Then
            Me.Traducir = New IdiomasNet
            Me.Traducir.TraducirFormulario(Me.conexion, Me)
        End If
    End Sub
    '
    Public Sub AbroConexionInformes()
        Dim cadena As String
        ' The connection is only created here, not opened.
        cadena = "provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\basedatos.mdb"
        Me.conex_Informes = New System.Data.OleDb.OleDbConnection(cadena)
    End Sub
    '
    Private Sub FileOpen()
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.Title = "Seleccione el Archivo de Base de Datos"
        openFileDialog1.InitialDirectory = "C:\"
        openFileDialog1.Filter = "mdb files (*.mdb)|*.mdb|accdb files (*.accdb)|*.accdb|All files (*.*)|*.*"
        ' FilterIndex starts at 1, so 2 preselects the accdb filter.
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True
        '
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim basedatos As String = openFileDialog1.FileName
                Dim cad As String
                If basedatos.Length > 0 Then
                    cad = "provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & basedatos
                    ' Only Me.conexion is replaced. c_cn, clr and nrm keep the connection they
                    ' were built with, and _bd keeps the earlier name.
                    Dim anterior = Me.conexion
                    Me.conexion = New OleDbConnection(cad)
                    Try
                        ' An open failure puts the previous connection back and goes to the message below.
                        Me.conexion.Open()
                    Catch ex As Exception
                        Me.conexion = anterior
                        Throw
                    End Try
                End If
            Catch Ex As Exception
                MessageBox.Show("No se ha podido cargar el archivo " + Ex.Message)
            End Try
        Else
            ' Cancelling leaves the current connection unchanged.
            Exit Sub
        End If
    End Sub
    '
    Public Function obtenerNombreBD() As String
        Dim nombrefichero As String = ""
        Dim base As String = ""
        '
        nombrefichero = Split(Path.GetFileName(Me.conexion.DataSource), "\")(0)
        base = UCase(nombrefichero)
        '
        Return base
    End Function
    '
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both stay empty when datosg has no rows. Only the first row is read.
        disco = ""
        procesador = ""
        Dim cad As String = "provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & Application.StartupPath & "\basedatos.mdb"
        Dim conexion_aux As OleDbConnection
        conexion_aux = New OleDbConnection(cad)
        ' If basedatos.mdb is missing from the startup folder, this throws out of the constructor.
        conexion_aux.Open()
        Dim c_cn As New ConexionNet(conexion_aux)
        Dim dr As DataTableReader
        dr = c_cn.ConsultaBD_DataTableReader("select * from datosg")
        If dr.Read = True Then
            disco = dr("disco")
            procesador = dr("procesador")
        End If
        conexion_aux.Close()
    End Sub
    '
#End Region

    'Windows Forms necesita el Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
