Public Class frmActivarPrecios
    ''' <summary>
    ''' Lists the price lists and activates or deactivates one. Only one instance is kept open,
    ''' through Instance.
    ''' </summary>
    Dim conexionLocal As OleDb.OleDbConnection
    Dim conexionInformes As OleDb.OleDbConnection
    Dim cn As UtilidadesNet.ConexionNet
    Dim disco As String
    Dim procesador As String
    Dim proyectoAbierto As String
    Dim obj_redimensionar As UtilidadesNet.RedimensionarNet
    Dim obj_colorear As UtilidadesNet.ColorearNet
    'Variables para gestionar los idiomas
    Dim traductor As UtilidadesNet.IdiomasNet
    Dim ancho As Double
    Dim alto As Double
    Dim idiomaTrad As String
    Dim nombreBD As String
    Dim color_letra As Color
    Dim color_opcion As Color
    Public color_linea As Color
    Dim tituloAplicacion As String = My.Resources.Menu_principal_MSG01 'Activar tarifas
    Dim esDaiquiri As Boolean = False

    ''' <summary>
    ''' Constructor al que se le pasa la conexion, el disco, el procesador y el idioma de traducción
    ''' </summary>
    ''' <param name="conexion">Conexión a la BD</param>
    ''' <param name="disco">Disco de trabajo</param>
    ''' <param name="proc">Procesador de trabajo</param>
    ''' <param name="idiomaTrad">Idioma de traducción</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        Me.conexionLocal = conexion
        Me.cn = New UtilidadesNet.ConexionNet(Me.conexionLocal)
        Me.disco = disco
        Me.procesador = proc
        'Objeto Colorear
        Me.obj_colorear = New UtilidadesNet.ColorearNet(Me.conexionLocal, Me.disco, Me.procesador, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " " & Me.GetType.ToString)
        'Objeto redimensionar
        Me.obj_redimensionar = New UtilidadesNet.RedimensionarNet(Me.conexionLocal, Me.disco, Me.procesador)
        Me.idiomaTrad = idiomaTrad
        Me.proyectoAbierto = Me.disco & Me.procesador
        'Abrimos la conexión con la BD de Informes
        AbroConexionInformes()
        'Obtenemos el nombre de la base de datos para saber si es prefacturación o facturación
        Me.nombreBD = obtenerNombreBD()
        lanzarPrincipal()
        ' The connection string is lowercased before the check, so a match does not depend on
        ' letter case. When it matches, esDaiquiri is set and the title text is replaced.
        If LCase(cn._conexion.ConnectionString).Contains(My.Resources.CADENA_DAIQUIRI) Or LCase(cn._conexion.ConnectionString).Contains(My.Resources.CADENA_DAIQUIRI_2) Then
            Me.esDaiquiri = True
            Me.tituloAplicacion = My.Resources.TITULO_DAIQUIRI
        End If
    End Sub

    Public Sub New()
        ' disco and procesador must be filled before the RedimensionarNet and ColorearNet objects
        ' are built, because both receive them.
        Call ObtenerDisco_Procesador(Me.disco, Me.procesador)
        Me.cn = UtilidadesNet.ConexionNet.AbrirConexion
        Me.conexionLocal = cn._conexion
        'Objeto redimensionar
        Me.obj_redimensionar = New UtilidadesNet.RedimensionarNet(Me.conexionLocal, Me.disco, Me.procesador)
        'Objeto Colorear
        Me.obj_colorear = New UtilidadesNet.ColorearNet(Me.conexionLocal, Me.disco, Me.procesador, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & " " & Me.GetType.ToString)
        'Obtenemos propietario del proyecto abierto y el nombre del proyecto
        Me.proyectoAbierto = Me.disco & Me.procesador

        'Abrimos la conexión con la BD de Informes
        AbroConexionInformes()
        'Obtenemos el nombre de la base de datos para saber si es prefacturación o facturación
        Me.nombreBD = obtenerNombreBD()
        Me.idiomaTrad = My.Resources.CADENA_VACIA

        ' OBTENER IDIOMA DE TRADUCCION
        Dim dtrIdioma As DataTableReader
        Dim strIdioma As String = "SELECT Idioma FROM Configuracion"
        dtrIdioma = cn.ConsultaBD_DataTableReader(strIdioma)
        If dtrIdioma.Read Then
            ' This must run before lanzarPrincipal, because TraducirMsgBox reads idiomaTrad. A
            ' NULL Idioma, or no Configuracion row, leaves it empty and the form is not
            ' translated.
            Me.idiomaTrad = IIf(IsDBNull(dtrIdioma(My.Resources.Idioma)), My.Resources.CADENA_VACIA, dtrIdioma(My.Resources.Idioma))
        End If
        ' This call runs InitializeComponent, so it must run once per instance. A second call
        ' would add a second set of controls.
        lanzarPrincipal()
        If LCase(cn._conexion.ConnectionString).Contains(My.Resources.CADENA_DAIQUIRI) Or LCase(cn._conexion.ConnectionString).Contains(My.Resources.CADENA_DAIQUIRI_2) Then
            Me.esDaiquiri = True
            Me.tituloAplicacion = My.Resources.TITULO_DAIQUIRI
        End If
    End Sub

    ''' <summary>
    ''' Devuelve la instancia única del formulario para que solo aparezca una vez abierto
    ''' </summary>
    ''' <param name="conexion">conexion a la base de datos</param>
    ''' <param name="disco">Disco del proyecto</param>
    ''' <param name="proc">Procesador</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmActivarPrecios
        Get
            ' The arguments are only used when a form is built. Later calls bring the open form
            ' forward and ignore them. The reference is cleared by the Salir button and after a
            ' price list is activated; a form closed any other way is disposed and is built again.
            If m_frmInstance Is Nothing OrElse m_frmInstance.IsDisposed Then
                m_frmInstance = New frmActivarPrecios(conexion, disco, proc, idiomaTrad)
            Else
                m_frmInstance.Activate()
            End If

            Return m_frmInstance
        End Get
    End Property
    Private Shared m_frmInstance As frmActivarPrecios

    ''' <summary>
    ''' Esta función realiza todas las llamadas de colocación y redimensionado del formulario
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub lanzarPrincipal()
        Call InitializeComponent()
        Call Me.obj_colorear.ColorearFormulario(Me) 'Llamada a la función colorear formulario
        ' ancho and alto are passed by reference to ObtenerDimensiones and CambiarTamaño. They are
        ' then overwritten with the form size after resizing.
        Call Me.obj_redimensionar.ObtenerDimensiones(Me.ancho, Me.alto)
        Call Me.obj_redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Me.ancho, Me.alto, True)
        Me.ancho = Me.Width
        Me.alto = Me.Height
        Call TraducirMsgBox() 'Llamamos a la función que traduce los msgbox
        Me.color_letra = Me.obj_colorear.Obtenercolorletra
        Me.color_linea = Me.obj_colorear.ObtenerColor_Barras
    End Sub

    ' -----------------------------------------------------------------------------------------------------

    Private Sub TraducirMsgBox()
        If Me.idiomaTrad <> My.Resources.CADENA_VACIA Then
            Me.traductor = New UtilidadesNet.IdiomasNet
            Me.traductor.TraducirFormulario(Me.conexionLocal, Me)
        End If
    End Sub

    ' -----------------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Esta función solo abre la conexión con la BD de Informes 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AbroConexionInformes()
        Dim connectionString As String
        ' The connection is only created here, not opened.
        connectionString = My.Resources.CADENA_ACCES & Application.StartupPath & My.Resources.CADENA_BD_INFORMES
        Me.conexionInformes = New OleDb.OleDbConnection(connectionString)

    End Sub

    ''' <summary>
    ''' Esta función abre la conexion a la base de datos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AbrirBaseDatos()
        Dim openFileDialog1 As New OpenFileDialog()
        Dim filename As String

        openFileDialog1.Title = My.Resources.TTL_ABRIR_BD
        openFileDialog1.InitialDirectory = My.Resources.FILTRO_LENGUAJE_SQL
        openFileDialog1.Filter = My.Resources.CADENA_ABRIR_IMAGEN_FILTRO
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                filename = openFileDialog1.FileName
                If filename.Length > 0 Then

                    Dim Conex As String = My.Resources.CADENA_ACCES & filename
                    Dim anterior = conexionLocal
                    conexionLocal = New OleDb.OleDbConnection(Conex)

                    Try
                        conexionLocal.Open()
                    Catch ex As Exception
                        conexionLocal = anterior
                        Throw
                    End Try

                End If
            Catch Ex As Exception
                System.Windows.Forms.MessageBox.Show(My.Resources.ERR_AL_ABRIR_BD & Ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Esta función obtiene el nombre de la base de datos para saber si la aplicación se utiliza en prefacturación o facturación
    ''' </summary>
    ''' <returns>Devuelve el nombre de la base de datos</returns>
    ''' <remarks></remarks>
    Public Function obtenerNombreBD() As String
        Dim resultado As String = ""
        ' Takes the data source file name up to the first CADENA_PUNTO and returns it in upper
        ' case. The constructors store the result in nombreBD.
        resultado = Split(System.IO.Path.GetFileName(Me.conexionLocal.DataSource), My.Resources.CADENA_PUNTO)(0)  'Obtenemos el nombre del archivo BD
        Return UCase(resultado)

    End Function

    ''' <summary>
    ''' Esta función obtiene el disco y el proceso con los que se trabaja en el proyecto 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        'Obtenemos la conexión con la BD del local
        Dim connectionString As String
        Dim conn As OleDb.OleDbConnection
        Dim objConexionNet As UtilidadesNet.ConexionNet

        ' Both stay empty when Configuracion has no row.
        disco = ""
        procesador = ""

        connectionString = My.Resources.CADENA_ACCES & Application.StartupPath & My.Resources.CADENA_BD_INFORMES
        conn = New OleDb.OleDbConnection(connectionString)
        'Abrimos la conexión
        conn.Open()

        objConexionNet = New UtilidadesNet.ConexionNet(conn)

        'Obtenemos el disco y el proceso con los que se trabaja en el proyecto 
        Dim dtrDatos As DataTableReader
        Dim strDatos As String = "SELECT disco_de_trabajo, procesador_de_trabajo FROM Configuracion"
        dtrDatos = objConexionNet.ConsultaBD_DataTableReader(strDatos)

        If dtrDatos.Read Then
            disco = dtrDatos(My.Resources.disco_de_trabajo)
            procesador = dtrDatos(My.Resources.procesador_de_trabajo)
        End If
        conn.Close()
    End Sub

    Private Sub frmActivarPrecios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' cn is rebuilt over conexionLocal before the grid is filled.
        Me.cn = New UtilidadesNet.ConexionNet(Me.conexionLocal)
        cargarListas()
        LineaHorizontal1.ColorLinea = color_linea

    End Sub

    Public Sub cargarListas()
        Dim contador As Integer
        Dim nombre As String = ""

        ' The grid is emptied first, because this method runs again after every activation or
        ' deactivation.
        If grid_lista_precios.Rows.Count > 0 Then
            grid_lista_precios.Rows.Clear()
        End If

        Dim fecha_hasta As Date
        Dim fecha_desde As Date
        Dim fecha_alta As Date

        'Obtención de los precios
        Dim consulta As String = "Select * from Precios ORDER by Nombre"
        Dim data As DataTableReader = cn.ConsultaBD_DataTableReader(consulta)

        Dim activo As Integer
        Dim colorlinea As Color
        Dim codPrecio As Integer

        While data.Read()
            activo = 0
            ' Row colours come from the legend buttons, so changing a button's BackColor changes
            ' the rows to match.
            colorlinea = btnDesactivo.BackColor

            ' PrecioActivo and numeroProductos each run one query per row of Precios.
            If PrecioActivo(data(My.Resources.codigo)) Then
                colorlinea = btnActivo.BackColor
                activo = 1
            End If

            codPrecio = data(My.Resources.codigo)
            nombre = data("Nombre")
            fecha_alta = data("FechaAlta")
            fecha_desde = data(My.Resources.fecha_inicio)
            fecha_hasta = data(My.Resources.fecha_fin)

            ' RowCount is read before Add. With AllowUserToAddRows off, it is the index of the row
            ' that Add creates.
            contador = grid_lista_precios.RowCount 'cuadro lista
            grid_lista_precios.Rows.Add()
            grid_lista_precios.Rows(contador).DefaultCellStyle.BackColor = colorlinea
            ' CellClick reads this 1/0 value to choose between deactivating and activating.
            grid_lista_precios.Rows.Item(contador).Cells.Item(My.Resources.columna_activa).Value = activo 'activo 1, inactivo 0


            grid_lista_precios.Rows.Item(contador).Cells.Item(My.Resources.Codigo_precio).Value = codPrecio
            grid_lista_precios.Rows.Item(contador).Cells.Item(My.Resources.Nombre).Value = nombre
            grid_lista_precios.Rows.Item(contador).Cells.Item(My.Resources.Fecha_Alta).Value = fecha_alta.ToString(My.Resources.FORMATO_FECHA)
            grid_lista_precios.Rows.Item(contador).Cells.Item("desde").Value = fecha_desde.ToString(My.Resources.FORMATO_FECHA)
            grid_lista_precios.Rows.Item(contador).Cells.Item("hasta").Value = fecha_hasta.ToString(My.Resources.FORMATO_FECHA)
            grid_lista_precios.Rows.Item(contador).Cells.Item(My.Resources.columna_numProductos).Value = numeroProductos(codPrecio)

        End While
        grid_lista_precios.ClearSelection()
        data.Close()
    End Sub

    Public Function numeroProductos(ByVal codigo As Long) As Long
        Dim contadorProductos As Long = 0
        Dim readerProductos As System.Data.DataTableReader = cn.ConsultaBD_DataTableReader("Select count(*) as num from Id_Precios where codigo_precio=" & codigo)
        If readerProductos.Read Then
            ' A NULL count is returned as 0.
            contadorProductos = (IIf(IsDBNull(readerProductos(My.Resources.numero)), 0, readerProductos(My.Resources.numero)))
        End If
        readerProductos.Close()
        Return contadorProductos
    End Function

    Public Function PrecioActivo(ByVal identificador As Integer) As Boolean
        PrecioActivo = False
        Dim cadena As String = "SELECT * FROM  precio_activado"
        Dim readerActivos As DataTableReader = cn.ConsultaBD_DataTableReader(cadena)
        Dim identificadorReader As Integer

        ' Only the first row of precio_activado is compared. An empty table makes every list
        ' inactive. A NULL code is read as 0, so it matches a list whose code is 0.
        If readerActivos.Read Then

            identificadorReader = IIf(IsDBNull(readerActivos(My.Resources.CodigoPrecio)), 0, readerActivos(My.Resources.CodigoPrecio))
            If identificador = identificadorReader Then
                PrecioActivo = True
            Else
                PrecioActivo = False
            End If
        End If
        readerActivos.Close()
    End Function
    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
        m_frmInstance = Nothing
    End Sub

    Private Sub grid_lista_precios_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_lista_precios.CellClick


        If e.RowIndex > -1 Then
            Dim contador As Integer = e.RowIndex

            ' Clicking the active row removes the activation straight away. Clicking any other row
            ' tries to activate it.
            If grid_lista_precios.Rows(contador).Cells.Item(My.Resources.columna_activa).Value = 1 Then
                Eliminar_bdLocal()
            Else
                ' The date range is checked first and the time range second. Both must pass, or
                ' lblFueraRango is shown and nothing is written.
                If fechavalida(grid_lista_precios.Rows(contador).Cells.Item(My.Resources.Codigo_precio).Value) Then
                    If horavalida(grid_lista_precios.Rows(contador).Cells.Item(My.Resources.Codigo_precio).Value) Then
                        ActivarPrecio(grid_lista_precios.Rows(contador).Cells.Item(My.Resources.Codigo_precio).Value)
                        MsgBox(My.Resources.PRECIO_ACTIVO, MsgBoxStyle.OkOnly)
                        ' The form closes and the instance is cleared, so the next Instance call
                        ' builds a new form that shows the new state.
                        Me.Close()
                        m_frmInstance = Nothing
                    Else
                        lblFueraRango.Visible = True
                    End If
                Else
                    lblFueraRango.Visible = True
                End If
            End If
        End If
    End Sub
    Public Function fechavalida(ByVal preciovalido As Integer) As Boolean
        Dim consulta As String = "Select * from Precios where codigo=" & preciovalido
        Dim data As DataTableReader = cn.ConsultaBD_DataTableReader(consulta)
        fechavalida = False
        If data.Read Then
            ' DateDiff with DateInterval.Day counts day boundaries only, so both ends are
            ' inclusive. A list running from the first to the last day of a month still passes
            ' late on that last day.
            If (DateDiff(DateInterval.Day, CDate(Format(data(My.Resources.Fecha_desde), My.Resources.FORMATO_FECHA_2)), CDate(Format(Date.Now, My.Resources.FORMATO_FECHA_3))) >= 0 And DateDiff(DateInterval.Day, CDate(Format(Date.Now, My.Resources.FORMATO_FECHA_2)), CDate(Format(data(My.Resources.Fecha_hasta), My.Resources.FORMATO_FECHA_2))) >= 0) Then
                fechavalida = True
            End If
        End If
        data.Close()
    End Function

    Public Function horavalida(ByVal preciovalido As Integer) As Boolean
        Dim consulta As String = "Select * from Precios where codigo=" & preciovalido
        Dim data As DataTableReader = cn.ConsultaBD_DataTableReader(consulta)
        horavalida = False
        If data.Read Then
            ' The times are compared as strings in FORMAT_HORA, and both ends are inclusive. When
            ' the formatted Hora_desde sorts after Hora_hasta, no time can pass both tests.
            If ((Format(Date.Now, My.Resources.FORMATO_HORA) >= Format(data(My.Resources.Hora_desde), My.Resources.FORMATO_HORA)) And (Format(Date.Now, My.Resources.FORMATO_HORA) <= Format(data(My.Resources.Hora_hasta), My.Resources.FORMATO_HORA))) Then
                horavalida = True
            End If
        End If
        data.Close()

    End Function

    Private Sub Eliminar_bdLocal()
        ' Removes the activation record through Update_BD_Local, then reloads the grid so colours
        ' and the activa values match again.
        cn.Update_BD_Local(My.Resources.PrecioActivado, My.Resources.borra, "", False, "", False, "", "", "", -1)
        cargarListas()
    End Sub


    Private Sub ActivarPrecio(ByVal CodigoPrecio As Long)
        ' The insert text is built from the price code. The grid is reloaded before the caller
        ' closes the form.
        cn.Update_BD_Local(My.Resources.PrecioActivado, My.Resources.insert & CodigoPrecio & My.Resources.ParentesisFinCampos, "", False, "", False, "", "", "", -1)
        cargarListas()

    End Sub


End Class
