' A menu form that opens the price-list windows (new list, activate list, salon prices, sale-type
' prices), each shown modally with the same connection, drive, processor and language. One
' constructor takes these from the caller. The other reads drive and processor from the ini table
' of Cal.mdb in the startup folder, gets its connection from ConexionNet.AbrirConexion and reads
' the language from the idiomas table. Both then run lanzarPrincipal to build, colour, resize and
' translate the form, and both look for two words in the connection string. The shared _Instance
' keeps one form alive at a time, and closing the form clears it.
Imports System.Data.OleDb
Imports System.IO
Imports System.Reflection
Imports UtilidadesNet

Public Class frmSelAccion

    ''' <summary>
    ''' con is the main connection passed to every child form; conjet points at Cal.mdb beside the
    ''' executable.
    ''' </summary>
    Dim con, conjet As OleDbConnection
    Dim _redimFormul As UtilidadesNet.RedimensionarNet
    Dim _color As UtilidadesNet.ColorearNet
    Dim _disco, _proc As String
    ''' <summary>
    ''' Filled first by ObtenerDimensiones in lanzarPrincipal, then overwritten with the form's size
    ''' after resizing.
    ''' </summary>
    Dim _anchoDefault As Double
    Dim _altoDefault As Double
    Dim _idiomaTrad As String
    Dim _rutaFicherosSec As String
    Dim _nombreBD As String
    Dim _traductor As UtilidadesNet.IdiomasNet
    Dim _colorLetra As Color
    Dim _ColorLblFatura As Color
    Public colorlinea As Color
    Dim _tituloForm As String = "Listas de precios"
    Dim _preciosTipoVenta As Boolean = False

    Private Shared _Instance As frmSelAccion

    'Variable que controla la conexion
    Dim _c As ConexionNet

    'CONSTRUCTOR
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, Optional titulo As String = "")

        ' con must be set before ColorearNet, RedimensionarNet and obtenerNombreBD, since all
        ' three are given or read con.
        con = conexion
        _c = New ConexionNet(con)
        _disco = disco
        _proc = proc
        _color = New UtilidadesNet.ColorearNet(con, _disco, _proc, Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        _redimFormul = New UtilidadesNet.RedimensionarNet(con, _disco, _proc)
        _idiomaTrad = idiomaTrad
        _rutaFicherosSec = _disco & _proc
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()

        ' InitializeComponent runs inside lanzarPrincipal, so lblTitulo exists only after this
        ' call and the title override must come later.
        lanzarPrincipal()
        If titulo.Length > 0 Then
            Me.lblTitulo.Text = titulo
        End If

        ' The string is lowered first, so the match ignores case; either word sets
        ' _preciosTipoVenta and changes _tituloForm to "Maquinaria".
        If LCase(_c._conexion.ConnectionString).Contains("temporada") Or LCase(_c._conexion.ConnectionString).Contains("sistema") Then
            _preciosTipoVenta = True
            _tituloForm = "Maquinaria"
        End If

    End Sub

    Public Sub New()

        ' Fills _disco and _proc by reference before the helpers below receive them.
        ObtenerDisco_Procesador(_disco, _proc)
        _c = ConexionNet.AbrirConexion
        con = _c._conexion
        _redimFormul = New UtilidadesNet.RedimensionarNet(con, _disco, _proc)
        _color = New UtilidadesNet.ColorearNet(con, _disco, _proc, Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        _rutaFicherosSec = _disco & _proc
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()

        ' "cat" stays when no row has valor=true or its tidioma is null, and for "cat" idiomas()
        ' skips translation.
        _idiomaTrad = "cat"
        Dim dr As DataTableReader = _c.ConsultaBD_DataTableReader("SELECT tidioma FROM idiomas where valor=true")
        If dr.Read Then
            _idiomaTrad = CStr(IIf(IsDBNull(dr.Item("tidioma")), "cat", dr.Item("tidioma")))
        End If

        lanzarPrincipal()


        If LCase(_c._conexion.ConnectionString).Contains("temporada") Or LCase(_c._conexion.ConnectionString).Contains("sistema") Then
            _preciosTipoVenta = True
            _tituloForm = "Maquinaria"
        End If

    End Sub

    ''' <summary>
    ''' Later calls ignore their arguments while a form is alive and only bring that form to the
    ''' front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, Optional titulo As String = "") As frmSelAccion
        Get

            If _Instance Is Nothing Then
                _Instance = New frmSelAccion(conexion, disco, proc, idiomaTrad, titulo)
            Else
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property

    Sub lanzarPrincipal()
        InitializeComponent()
        _color.ColorearFormulario(Me)

        ' The stored default size is read, the form is scaled with it, and the defaults then
        ' become the form's actual size.
        _redimFormul.ObtenerDimensiones(_anchoDefault, _altoDefault)

        _redimFormul.CambiarTamaño(Me, Me.Width, Me.Height, _anchoDefault, _altoDefault, True)

        _anchoDefault = Me.Width
        _altoDefault = Me.Height

        ' Runs after InitializeComponent so the translator finds the controls.
        idiomas()

        _colorLetra = _color.Obtenercolorletra
        colorlinea = _color.ObtenerColor_Barras

    End Sub


    Private Sub idiomas()
        If _idiomaTrad <> "cat" Then
            _traductor = New UtilidadesNet.IdiomasNet
            _traductor.TraducirFormulario(con, Me)
        End If
    End Sub
    Sub AbroConexionInformes()
        ' Only builds the connection; nothing here opens it.
        Dim sConnectionStringjet As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Cal.mdb"
        conjet = New OleDbConnection(sConnectionStringjet)

    End Sub

    ''' <summary>
    ''' Lets the user pick an .mdb file and replaces con with a connection to it, opened at once.
    ''' </summary>
    Private Sub AbrirBaseDatos()

        Dim openFileDg As New OpenFileDialog
        openFileDg.Title = "Base de datos"
        openFileDg.InitialDirectory = "C:\"
        openFileDg.Filter = "Bases de datos|*.mdb"
        openFileDg.FilterIndex = 2
        openFileDg.RestoreDirectory = True

        If openFileDg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try

                Dim fichero As String = openFileDg.FileName
                If fichero.Length > 0 Then

                    Dim sConnectionStringjet As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + fichero
                    con = New OleDbConnection(sConnectionStringjet)

                    Try
                        con.Open()

                    Catch exc As Exception

                    End Try

                End If


            Catch ex As Exception
                MessageBox.Show("Error opening Connection to fichero BD: " + ex.Message)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' The name is the file name cut at its first dot, in upper case. For example,
    ''' "C:\Datos\norvelin.mdb" gives "NORVELIN".
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim nombrebd As String = ""
        nombrebd = Split(Path.GetFileName(con.DataSource), ".")(0)
        Return UCase(nombrebd)
    End Function
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim sConnectionStringjet As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\Cal.mdb"
        Dim conjet As OleDbConnection = New OleDbConnection(sConnectionStringjet)
        ' Uses a local connection, separate from the conjet field, and closes it after the read;
        ' with no ini row both values stay empty.
        conjet.Open()
        Dim c As New ConexionNet(conjet)
        Dim dr As DataTableReader = c.ConsultaBD_DataTableReader("SELECT tini01,tini02 FROM ini")

        If dr.Read Then
            disco = CStr(dr.Item("tini01"))
            procesador = CStr(dr.Item("tini02"))
        End If
        conjet.Close()
    End Sub

#Region "Eventos"
    Private Sub frmSelAccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Rebuilds _c on con.
        _c = New ConexionNet(con)
        ' Places the separator 20 pixels above the bottom of the primary screen's working area; a
        ' working height of 1040 and separator height of 10 give Top 1010.
        Me.SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.SeparacionInferior.Size.Height - 20


        Me.LineaHorizontal1.ColorLinea = colorlinea

        ' Any database name containing NORVELIN shows the sale-type option.
        If _nombreBD.Contains("NORVELIN") Then
            lblTipoVenta.Visible = True
            cmdTipoventa.Visible = True
        Else
            lblTipoVenta.Visible = False
            cmdTipoventa.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Clearing _Instance makes the next Instance call build a new form instead of activating a
    ''' closed one.
    ''' </summary>
    Private Sub frmSelAccion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        _Instance = Nothing
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        _Instance = Nothing
        Me.Close()
    End Sub


    Private Sub cmdNuevaLista_Click(sender As Object, e As EventArgs) Handles cmdNuevaLista.Click, lblNuevaLista.Click
        ' Each child form comes from its own Instance with this form's connection and settings,
        ' and ShowDialog blocks this menu until it closes; the button and its label share the
        ' handler.
        Dim pri As frmPrincipal = frmPrincipal.Instance(con, _disco, _proc, _idiomaTrad)
        pri.ShowDialog()
    End Sub

    Private Sub cmdSelLista_Click(sender As Object, e As EventArgs) Handles cmdSelLista.Click, lblSelLista.Click
        Dim sellista As frmActivarPrecios = frmActivarPrecios.Instance(con, _disco, _proc, _idiomaTrad)
        sellista.ShowDialog()
    End Sub

    Private Sub cmdPreciosSalon_Click(sender As Object, e As EventArgs) Handles cmdPreciosSalon.Click, lblPrecioSalon.Click
        Dim preciosalon As frmPrecioSalones = frmPrecioSalones.Instance(con, _disco, _proc, _idiomaTrad)
        preciosalon.ShowDialog()
    End Sub
    Private Sub cmdTipoventa_Click(sender As Object, e As EventArgs) Handles cmdTipoventa.Click, lblTipoVenta.Click
        ' The button and label for this option are visible only when the database name contains
        ' NORVELIN, as set in Load.
        Dim tventa As frmPreciosTipoVenta = frmPreciosTipoVenta.Instance(con, _disco, _proc, _idiomaTrad)
        tventa.ShowDialog()
    End Sub

#End Region

End Class
