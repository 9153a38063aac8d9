' Builds and prepares a Windows form that works on an Access database. Both constructors gather
' the main connection, the disco and procesador values, the colour and resize helpers, an unopened
' connection to Informes.accdb and the upper-cased database file name. They then call
' lanzarPrincipal, which colours, resizes and translates the form and caches its palette. The
' parameterless constructor reads disco and procesador from Directorios and the language from
' Idiomas, while the other constructor receives them. A shared field lets Instance hand back one
' form, and the helpers must exist before lanzarPrincipal runs.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports UtilidadesNet
Imports System.IO
Partial Public Class frmPrecioSalones
    Inherits System.Windows.Forms.Form

    Dim conexionMDB As OleDb.OleDbConnection
    Dim conexionInformes As OleDb.OleDbConnection
    Dim clsRed As UtilidadesNet.RedimensionarNet
    Dim clsColor As UtilidadesNet.ColorearNet
    Dim disco As String
    Dim procesador As String
    Dim anchoorigen As Double
    Dim altoorigen As Double
    Dim txidioma As String
    Dim proyectoAbierto As String
    Dim nombreBD As String
    Dim oIdiomas As UtilidadesNet.IdiomasNet
    Dim colorFuente As Color
    ''' <summary>
    ''' Only Instance assigns this, and only while it is Nothing, so after the first call every
    ''' later call returns the same form.
    ''' </summary>
    Shared instancia As frmPrecioSalones
    Dim comprobaciones As UtilidadesNet.ComprobacionesNet
    Dim abierto As Boolean = False
    Dim origenDatos As BindingSource = New BindingSource()

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        comprobaciones = New ComprobacionesNet()
        conexionMDB = conexion
        cnn = New ConexionNet(conexionMDB)
        Me.disco = disco
        Me.procesador = proc

        Me.clsColor = New ColorearNet(Me.conexionMDB, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Me.clsRed = New RedimensionarNet(Me.conexionMDB, disco, proc)
        Me.txidioma = idiomaTrad

        ' This is a plain concatenation, so disco "C:" and procesador "P1" give "C:P1".
        Me.proyectoAbierto = Me.disco & Me.procesador
        AbroConexionInformes()

        ' obtenerNombreBD reads conexionMDB.DataSource, so conexionMDB must already be set when
        ' this runs.
        Me.nombreBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub
    Public Sub New()
        comprobaciones = New ComprobacionesNet()
        ' This must come before the helpers are built, because they take disco and procesador. It
        ' opens and closes its own connection to Informes.accdb.
        ObtenerDisco_Procesador(Me.disco, Me.procesador)
        cnn = UtilidadesNet.ConexionNet.AbrirConexion
        Me.conexionMDB = cnn._conexion
        Me.clsRed = New RedimensionarNet(Me.conexionMDB, Me.disco, Me.procesador)
        Me.clsColor = New ColorearNet(Me.conexionMDB, Me.disco, Me.procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Me.proyectoAbierto = Me.disco & Me.procesador

        AbroConexionInformes()
        Me.nombreBD = obtenerNombreBD()
        ' "0" makes TraducirFormulario skip translation, and it stays in place when Idiomas has no
        ' rows.
        Me.txidioma = "0"

        Dim rs As DataTableReader
        rs = cnn.ConsultaBD_DataTableReader("Select idioma from Idiomas")
        ' Only the first row of Idiomas is read, and a null idioma keeps "0".
        If rs.Read Then Me.txidioma = IIf(IsDBNull(rs("idioma")), "0", rs("idioma"))
        lanzarPrincipal()

    End Sub
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrecioSalones
        Get
            ' On the first call the form is built with these arguments. Later calls ignore them
            ' and only bring the existing form to the front.
            If instancia Is Nothing Then
                instancia = New frmPrecioSalones(conexion, disco, proc, idiomaTrad)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    Public Sub lanzarPrincipal()
        PreCarga()
        Me.clsColor.ColorearFormulario(Me)

        ' The origin size fields are passed first to ObtenerDimensiones and then to CambiarTamaño
        ' along with the current size. Afterwards they are overwritten with the resized size, so
        ' later resizing starts from the new dimensions.
        Me.clsRed.ObtenerDimensiones(Me.anchoorigen, Me.altoorigen)
        Me.clsRed.CambiarTamaño(Me, Me.Width, Me.Height, Me.anchoorigen, Me.altoorigen, True)
        Me.anchoorigen = Me.Width
        Me.altoorigen = Me.Height
        TraducirFormulario()
        ' These fields are read after resizing and translation and take their values from the
        ' colour helper built in the constructor.
        Me.colorFuente = Me.clsColor.Obtenercolorletra()
        Me.color_padre = Me.clsColor.ObtenercolorHijo()
        Me.color_resalto = Me.clsColor.ObtenerColor_Resalto()
        Me.color_boton = Me.clsColor.ObtenercolorFondoBoton()
        Me.color_marcoboton = Me.clsColor.ObtenerColor_MarcoBoton()
        Me.color_hijo = Me.clsColor.ObtenercolorHijo()
        Me.color_letra = Me.clsColor.Obtenercolorletra()
        Me.color_cajatexto = Me.clsColor.ObtenercolorTextBox()
        Me.color_foco = Me.clsColor.ObtenerColor_Foco()
        Me.color_nieto = Me.clsColor.ObtenercolorNieto()
        Me.color_linea = Me.clsColor.ObtenerColor_Barras()
    End Sub
    Private Sub TraducirFormulario()
        If Me.txidioma <> "0" Then
            Me.oIdiomas = New IdiomasNet
            Me.oIdiomas.TraducirFormulario(Me.conexionMDB, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()

        ' The connection is only created here and is not opened, so any code that uses
        ' conexionInformes has to open it first.
        Dim cadenacon = "Provider=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & Application.StartupPath & "\BBDD\Informes.accdb"
        Me.conexionInformes = New OleDbConnection(cadenacon)
    End Sub

    Private Sub AbrirOpenFileDialog()
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Title = "Lista de Precios Mantenimiento Bases"
        OpenFileDialog1.InitialDirectory = Application.StartupPath & "\BBDD\Prueba"
        OpenFileDialog1.Filter = "All files (*.*)|*.*|All files (*.txt)|*.mdb"
        ' FilterIndex is 1-based, so 2 selects the second filter pair, whose pattern is *.mdb.
        OpenFileDialog1.FilterIndex = 2
        OpenFileDialog1.RestoreDirectory = True
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim sFilePath As String = OpenFileDialog1.FileName
                Dim datasource As String
                ' The main connection is replaced only when a file name came back, and this method
                ' does not recompute nombreBD.
                If sFilePath.Length > 0 Then
                    datasource = "Provider=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & sFilePath
                    ' This replaces the main connection. If Open throws, the previous connection is
                    ' put back and the error goes to the message below.
                    Dim anterior = Me.conexionMDB
                    Me.conexionMDB = New OleDb.OleDbConnection(datasource)
                    Try
                        Me.conexionMDB.Open()
                    Catch ex As Exception
                        Me.conexionMDB = anterior
                        Throw
                    End Try
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            End Try

        Else

        End If
    End Sub
    Public Function obtenerNombreBD() As String
        Dim BaseDatos As String = ""
        Dim mifichero As String
        Dim v_carpetas As String()
        ' For DataSource "C:\Datos\Obra.mdb", GetFileName gives "Obra.mdb", the split yields that
        ' single element, and the result is "OBRA.MDB" with the extension kept.
        mifichero = Path.GetFileName(Me.conexionMDB.DataSource)
        v_carpetas = Split(mifichero, "\")
        BaseDatos = v_carpetas(0)
        Return UCase(BaseDatos)
    End Function

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim datasource = "Provider=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & Application.StartupPath & "\BBDD\Informes.accdb"
        Dim conexionMDB As OleDb.OleDbConnection
        conexionMDB = New OleDb.OleDbConnection(datasource)
        conexionMDB.Open()
        Dim con As UtilidadesNet.ConexionNet
        con = New ConexionNet(conexionMDB)
        Dim sql = "SELECT disco, procesador FROM Directorios "
        Dim rs As DataTableReader
        rs = con.ConsultaBD_DataTableReader(sql)
        ' Only the first Directorios row is used. If the table is empty, both ByRef values stay
        ' "".
        If rs.Read = True Then
            disco = rs("disco")
            procesador = rs("procesador")
        End If
        conexionMDB.Close()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only for an explicit dispose, and the Finally block makes
            ' sure the base form is disposed even if that step throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
